/*
 * Code-behind for a control that edits the current yearly record of the shared AziendeVVM model,
 * which the model constructor sets as DataContext. On load it passes its height to the model and
 * chooses where focus starts.
 */
using Aziende.VVModel;
using GestioneAnagrafica;
using Libreria;
using System.Windows;
using System.Windows.Controls;

namespace Aziende
{
    /// <summary>
    /// Logica di interazione per UCAziendeAttivitaAnnuali.xaml
    /// </summary>
    public partial class UCAziendeAttivitaAnnuali : System.Windows.Controls.UserControl
    {
        private VVModel.AziendeVVM model = null;

        public UCAziendeAttivitaAnnuali()
        {
            InitializeComponent();
        }

        public UCAziendeAttivitaAnnuali(VVModel.AziendeVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.AltezzaPannello = this.Height;
            
            // An Id of 0 means a new record, so the year is entered first; otherwise the year
            // stays locked and focus starts at cboRegimeContabile.
            if (model.AziendaAACorrente.Id == 0)
            {
                txtAnno.Focus();
            }
            else
            {
                txtAnno.IsEnabled = false;
                cboRegimeContabile.Focus();
            }
        }
    }
}
