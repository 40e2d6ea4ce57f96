/*
 * Code-behind for a control that edits a contract entry of the shared AziendeVVM model, which the
 * model constructor sets as DataContext.
 */
using Aziende.VVModel;
using GestioneAnagrafica;
using Libreria;
using System.Windows;
using System.Windows.Controls;

namespace Aziende
{
    /// <summary>
    /// Logica di interazione per UCAziendeAttivitaContratti.xaml
    /// </summary>
    public partial class UCAziendeAttivitaContratti : System.Windows.Controls.UserControl
    {
        private VVModel.AziendeVVM model = null;

        public UCAziendeAttivitaContratti()
        {
            InitializeComponent();
        }

        public UCAziendeAttivitaContratti(VVModel.AziendeVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // The model gets this control's Height, then cboContratto takes focus so input starts
            // there.
            model.AltezzaPannello = this.Height;
            cboContratto.Focus();
        }
    }
}
