/*
 * Builds the page by creating the provider, the view model over it and the user control bound to
 * that model. It then resolves the current company and attaches the control only when one is set;
 * otherwise it closes the page by name.
 */
using System.Windows.Controls;

namespace GPDifferenzeTimbrature
{
    public partial class Page1 : Page
    {
        private VVModel.GPDifferenzeTimbratureVVM model = null;

        public Page1()
        {
            InitializeComponent();

            DataAccess.GPDifferenzeTimbratureProvider provider = new DataAccess.GPDifferenzeTimbratureProvider();
            model = new VVModel.GPDifferenzeTimbratureVVM(provider);

            UCGPDifferenzeTimbrature uc = new UCGPDifferenzeTimbrature(model);

            // A null or zero global id means no company is chosen, so the user is asked to pick
            // one; otherwise the stored id is looked up in the loaded list.
            if (Libreria.InfoGlobali.IdAziendaCorrente == null || Libreria.InfoGlobali.IdAziendaCorrente == 0)
                model.RicercaAziende();
            else
               model.CaricaAzienda(Libreria.InfoGlobali.IdAziendaCorrente.Value);

            // If the view model still has no company, the page is closed and the control is never
            // added.
            if (model.AziendaCorrente == null)
            {
                Libreria.InfoGlobali.ChiudiPagina("GPDifferenzeTimbrature");
                return;
            }

            zenrelorGrid1.Children.Add(uc);
        }
    }
}
