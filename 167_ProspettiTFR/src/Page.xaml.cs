/*
 * Builds the provider, the view model and the user control, then makes sure a current company
 * exists. Otherwise it opens the search dialog or loads the company from the globally stored id.
 * If no company is set, the page closes before the control is added to the grid.
 */
using System.Windows;
using System.Windows.Controls;
using Controlli;
using ProspettiTFR.VVModel;
using Libreria;

namespace ProspettiTFR
{
    /// <summary>
    /// Logica di interazione per Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        ProspettiTFRVVM model = null;
        public Page1()
        {
            InitializeComponent();

            var provider = new DataAccess.ProspettiTFRProvider();
            model = new ProspettiTFRVVM(provider);
            UCProspettiTFR uCProspettiTFR = new UCProspettiTFR(model);


            // A null id and an id of 0 are both treated as no current company.
            if (InfoGlobali.IdAziendaCorrente == null || InfoGlobali.IdAziendaCorrente == 0)
                model.RicercaAziende();
            else
                model.CaricaAzienda(InfoGlobali.IdAziendaCorrente.Value);

            if (model.AziendaCorrente == null)
            {
                InfoGlobali.ChiudiPagina("ProspettiTFR");
                return;
            }
            zenrelorGrid1.Children.Add(uCProspettiTFR);
        }
    }
}
