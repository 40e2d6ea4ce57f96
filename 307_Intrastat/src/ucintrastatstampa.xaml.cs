/*
 * Code-behind for a print screen over the shared IntrastatVVM. The constructor sets the model as
 * DataContext and gives it this control as UCIS. The buttons forward to the model's print,
 * file-creation and exit methods, and focus starts on txtPeriodo.
 */
using Controlli;
using Intrastat.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace Intrastat
{
    public partial class UCIntrastatStampa : UserControl
    {
        private IntrastatVVM model = null;

        public UCIntrastatStampa()
        {
        }

        public UCIntrastatStampa(IntrastatVVM model)
        {
            this.InitializeComponent();

            this.model = model;
            this.DataContext = model;

            // Unlike the management screen, this control is handed to the model only after the
            // DataContext is set.
            model.UCIS = this;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            this.model.EsciPageStampa();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            this.txtPeriodo.Focus();
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            this.model.EseguiStampa();
        }

        private void btnFile_Click(object sender, RoutedEventArgs e)
        {
            this.model.CreaFile();
        }
    }
}
