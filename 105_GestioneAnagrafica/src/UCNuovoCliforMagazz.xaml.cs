/*
 * Initializes its XAML and exposes cmbSettoreAttivita and cmbCondizionePagamento through
 * lower-case read-only properties. It holds no state or logic of its own.
 */
using Controlli;
using System.Windows;
using System.Windows.Controls;

namespace GestioneAnagrafica
{
    /// <summary>
    /// Logica di interazione per UCNuovoCliforMagazz.xaml
    /// </summary>
    public partial class UCNuovoCliforMagazz : UserControl
    {
        public Controlli.ComboBox cmbsettoreattivita => cmbSettoreAttivita;
        public Controlli.ComboBox cmbcondizionepagamento => cmbCondizionePagamento;

        public UCNuovoCliforMagazz()
        {
            InitializeComponent();
        }
    }
}
