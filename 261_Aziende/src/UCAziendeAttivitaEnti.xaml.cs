using Aziende.VVModel;
using GestioneAnagrafica;
using Libreria;
using System.Windows;
using System.Windows.Controls;
using Controlli;

namespace Aziende
{
    /// <summary>
    /// Logica di interazione per UCAziendeAttivitaEnti.xaml
    /// </summary>
    public partial class UCAziendeAttivitaEnti : System.Windows.Controls.UserControl
    {
        /// <summary>
        /// Only the constructor taking an AziendeVVM sets this; Loaded dereferences it.
        /// </summary>
        private VVModel.AziendeVVM model = null;

        public UCAziendeAttivitaEnti()
        {
            InitializeComponent();
        }

        public UCAziendeAttivitaEnti(VVModel.AziendeVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // The model sizes bridator panel from this control's Height before focus moves to the
            // institution combo.
            this.model.AltezzaPannello = this.Height;
            this.cboEnte.Focus();
        }
    }
}
