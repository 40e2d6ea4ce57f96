/*
 * Binds the control to the cost-summary model it is given and turns combo-box selections into
 * reloads: a company change reloads activities, and an activity change reloads employees. The
 * export button is set visible when the global licence value matches, and it calls the model's
 * export.
 */
using System.Windows;
using System.Windows.Controls;
using Controlli;

namespace RiepilogoCosti
{
    /// <summary>
    /// Interaction logic for UCRiepilogoCosti.xaml
    /// </summary>
    public partial class UCRiepilogoCosti : UserControl
    {
        private RiepilogoCosti.VVModel.RiepilogoCostiVVM model = null;

        public UCRiepilogoCosti()
        {
            this.InitializeComponent();
        }

        public UCRiepilogoCosti(RiepilogoCosti.VVModel.RiepilogoCostiVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            this.DataContext = model;
            if (Libreria.InfoGlobali.LicenzaUso == "884") btnEsporta.Visibility = Visibility.Visible;
        }

        private void cmbAzienda_SelectedItemChanged(object sender, ElementoEventArgs e)
        {
            // A control built with the parameterless constructor has no model, so selection events
            // are ignored.
            if (model == null) return;
                        
            // A new company reloads bridator activities; changing the activity then reloads the
            // employees.
            model.CaricaAttivita();
        }

        private void cmbAttivita_SelectedItemChanged(object sender, ElementoEventArgs e)
        {
            if (model == null) return;

            model.CaricaDipendenti();
        }        

        private void btnEsporta_Click(object sender, RoutedEventArgs e)
        {
            model.EsportaCIPA();
        }
    }
}
