/*
 * Initializes its XAML and publishes four combo boxes as read-only properties whose names differ
 * from the fields only in letter case, so the host can populate and read them.
 */
using Controlli;
using System.Windows;
using System.Windows.Controls;

namespace GestioneAnagrafica
{
    /// <summary>
    /// Logica di interazione per UCNuovoCliforHotel.xaml
    /// </summary>
    public partial class UCNuovoCliforHotel : UserControl
    {
        public Controlli.ComboBox cmbTipoCliente => cmbTipocliente;
        public Controlli.ComboBox cmbTipoRapporto => cmbTiporapporto;
        public Controlli.ComboBox cmbTipoCanale => cmbTipocanale;

        public Controlli.ComboBox cmbColori => cmbcolori;

        public UCNuovoCliforHotel()
        {
            InitializeComponent();
        }

    }
}
