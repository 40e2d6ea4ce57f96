using ContributiDomestici.DataAccess;
using ContributiDomestici.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace ContributiDomestici
{
    /// <summary>
    /// Logica di interazione per page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        /// <summary>
        /// Holds the view model only so it stays reachable for the page's lifetime; the user
        /// control receives the same instance.
        /// </summary>
        private ContributiDomesticiVVM model = null;
        public Page1()
        {
            InitializeComponent();
            //VV  INIZIALIZZAZIONE
            ContributiDomesticiProvider provider = new();
            // The provider reads every contribution row when constructed, so the database is
            // queried here, once per page.
            model = new ContributiDomesticiVVM(provider);
            //VV  CARICAMENTO MODELLO
            UCContributiDomestici uc = new UCContributiDomestici(model);
            zenrelorGrid1.Children.Add(uc);
            //VV  CARICAMENTO PAGINA (UserControl)
        }
    }
}
