/*
 * Hosts the event-print form and binds it to the view model it is given. When the company
 * selection changes, it asks the model to reload that company's activities.
 */
using StampaEventi.VVModel;
using System.Windows.Controls;

namespace StampaEventi
{
    public partial class UCStampaEventi : UserControl
    {
        StampaEventiVVM model = null;
        public UCStampaEventi()
        {
            InitializeComponent();
        }

        public UCStampaEventi(StampaEventiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void cmbAzienda_SelectedItemChanged(object sender, Controlli.ElementoEventArgs e)
        {
            // The parameterless constructor leaves model null, so selection changes then do
            // nothing.
            if (model == null)
                return;

            model.CaricaAttivita();
        }
    }
}
