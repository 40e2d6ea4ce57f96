/*
 * Builds the event-print page by creating the provider and view model, then taking the company
 * from global state or asking the user for one. If no company results, the page closes itself
 * instead of showing the form control.
 */
using Controlli;
using Libreria;
using StampaEventi.DataAccess;
using StampaEventi.VVModel;
using System.Windows.Controls;

namespace StampaEventi
{
    public partial class Page1 : Page
    {
        StampaEventiVVM model = null;

        public Page1()
        {
            InitializeComponent();

            StampaEventiProvider provider = new StampaEventiProvider();
            model = new StampaEventiVVM(provider);

            // Both null and 0 count as no company chosen yet, and in that case the user is asked
            // to search for one.
            if (InfoGlobali.IdAziendaCorrente == null || InfoGlobali.IdAziendaCorrente == 0)
                model.RicercaAziende();
            else
                model.CaricaAzienda((short)InfoGlobali.IdAziendaCorrente);

            if (model.AziendaCorrente == null)
            {
                InfoGlobali.ChiudiPagina("StampaEventi");
                return;
            }

            UCStampaEventi ucStampaEventi = new UCStampaEventi(model);
            zenrelorGrid1.Children.Add(ucStampaEventi);
        }
    }
}
