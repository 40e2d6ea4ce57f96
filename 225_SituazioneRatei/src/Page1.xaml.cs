/*
 * Builds the page: it creates the provider and view model, makes sure a company is selected, then
 * places the user control in the grid with the same view model. If no company ends up on the view
 * model, the page closes itself and nothing is added to the grid.
 */
using Controlli;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using SituazioneRatei.DataAccess;
using SituazioneRatei.VVModel;
using System.Windows.Controls;

namespace SituazioneRatei
{
    /// <summary>
    /// Interaction logic for Page1.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        SituazioneRateiVVM model = null;
        public Page1()
        {
            InitializeComponent();
            SituazioneRateiProvider provider = new SituazioneRateiProvider();
            model = new SituazioneRateiVVM(provider);

            // A null or zero global id opens the company search dialog; otherwise the company is
            // read by id and assigned, which also runs the view model's company-change logic.
            if (InfoGlobali.IdAziendaCorrente == null || InfoGlobali.IdAziendaCorrente == 0)
                model.RicercaAziende();
            else
                model.AziendaCorrente = RicercaAziendaProvider.GetAzienda((int)InfoGlobali.IdAziendaCorrente);

            // The page is closed and left empty when the view model still has no company, so the
            // control is never created.
            if (model.AziendaCorrente == null)
            {
                InfoGlobali.ChiudiPagina("SituazioneRatei");
                return;

            }
            // The control is handed the same model so bridator buttons and this page share one
            // selection state.
            UCSituazioneRatei uc = new UCSituazioneRatei(model);
            this.DataContext = model;
            zenrelorGrid1.Children.Add(uc);
         
        }

    }
}
