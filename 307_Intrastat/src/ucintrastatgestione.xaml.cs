using Controlli;
using Intrastat.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace Intrastat
{
    public partial class UCIntrastatGestione : UserControl
    {
        private IntrastatVVM model = null;

        public UCIntrastatGestione()
        {
        }

        public UCIntrastatGestione(IntrastatVVM model)
        {
            this.InitializeComponent();

            this.model = model;
            // Gives the model this control as UCIG; a later screen built on the same model
            // replaces it. It is given before the bindings run, as the model's selection
            // handlers fill this control's form.
            model.UCIG = this;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            this.model.EsciPageGestione();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // When the screen is opened from outside, the period is fixed. A disabled txtPeriodo
            // cannot take keyboard focus, so the Focus call below has no effect.
            if (model.swRichiamoEsterno)
                this.txtPeriodo.IsEnabled = false;

            this.txtPeriodo.Focus();
        }

        private void txtModello_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // Runs on every change of the model selection, including changes made from code.
            this.model.VisualizzaModello();
        }

        private void txtOperazione_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            this.model.VisualizzaUC();
        }
    }
}
