/*
 * Builds the page's provider, view model and user control, resolves the current company, and shows
 * the control only if a company was resolved; otherwise the page closes itself by name.
 */
using System.Windows.Controls;

namespace GPStampaCartellino
{
    public partial class Page1 : Page
    {
        VVModel.GPStampaCartellinoVVM model = null;

        public Page1()
        {
            InitializeComponent();

            DataAccess.GPStampaCartellinoProvider provider = new DataAccess.GPStampaCartellinoProvider();
            model = new VVModel.GPStampaCartellinoVVM(provider);

            UCGPStampaCartellino usercontrol = new UCGPStampaCartellino(model);

            // A null or zero global company id means none is chosen yet, so the search dialog
            // runs; otherwise the stored id is looked up in the loaded list.
            if (Libreria.InfoGlobali.IdAziendaCorrente == null || Libreria.InfoGlobali.IdAziendaCorrente == 0)
                model.RicercaAziende();
            else
                model.CaricaAzienda((short)Libreria.InfoGlobali.IdAziendaCorrente);


            if (model.AziendaCorrente == null)
                Libreria.InfoGlobali.ChiudiPagina("GPStampaCartellino");
            else
                zenrelorGrid1.Children.Add(usercontrol);
        }
    }
}
