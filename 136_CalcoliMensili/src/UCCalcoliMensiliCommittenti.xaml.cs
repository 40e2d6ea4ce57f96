/*
 * User control bound to the shared view-model for printing committenti: Esci pops back through the
 * model's ListaUC stack, and Stampa prints only once a committente filter is chosen.
 */
using System.Windows;
using System.Windows.Controls;

namespace CalcoliMensili
{
    /// <summary>
    /// Interaction logic for UCCalcoliMensiliCommittenti.xaml
    /// </summary>
    public partial class UCCalcoliMensiliCommittenti : System.Windows.Controls.UserControl
    {
        VVModel.CalcoliMensiliVVM model = null;

        public UCCalcoliMensiliCommittenti()
        {
        }

        public UCCalcoliMensiliCommittenti(VVModel.CalcoliMensiliVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Libreria.InfoPage.EsciPage(model.ListaUC);
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            // With no CommittenteFiltro selected the click does nothing.
            if (model.CommittenteFiltro == null)
                return;

            model.StampaCommittente();
        }
    }
}
