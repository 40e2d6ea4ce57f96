/*
 * Code-behind of the host page: it builds provider, view model and user control, makes sure a
 * company is current, and shows the control or closes the page.
 */
using GPDipendentiPresentiAssenti.DataAccess;
using GPDipendentiPresentiAssenti.Model;
using GPDipendentiPresentiAssenti.VVModel;
using Libreria;
using Libreria.Model;
using Controlli;

namespace GPDipendentiPresentiAssenti
{
    /// <summary>
    /// Logica di interazione per Page.xaml
    /// </summary>
    public partial class Page1 : System.Windows.Controls.Page
    {
        GPDipendentiPresentiAssentiVVM model = null;
        public Page1()
        {
            InitializeComponent();

            GPDipendentiPresentiAssentiProvider provider = new GPDipendentiPresentiAssentiProvider();
            model = new GPDipendentiPresentiAssentiVVM(provider);
            UCGPDipendentiPresentiAssenti uc = new UCGPDipendentiPresentiAssenti(model);
            // A null or zero IdAziendaCorrente opens the company search; otherwise the company is
            // looked up by Id in the loaded list.
            if (InfoGlobali.IdAziendaCorrente == null || (int)InfoGlobali.IdAziendaCorrente == 0)
                model.RicercaAziende();
            else
                model.CaricaAzienda(InfoGlobali.IdAziendaCorrente.Value);

            // Without a current company, the page is closed and the user control is never added to
            // the grid.
            if (model.AziendaCorrente == null)
            {
                InfoGlobali.ChiudiPagina("GPDipendentiPresentiAssenti");
                return;
            }
            this.zenrelorGrid1.Children.Add(uc);
        }
    }
}
