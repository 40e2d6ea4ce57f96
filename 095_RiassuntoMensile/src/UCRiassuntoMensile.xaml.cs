using System.Windows;
using System.Windows.Controls;
using RiassuntoMensile.VVModel;
using RiassuntoMensile.Model;
using Libreria;

namespace RiassuntoMensile
{
    public partial class UCRiassuntoMensile : System.Windows.Controls.UserControl
    {
        //Passa info al ViewModel 
        RiassuntoMensileVVM model = null;

        /// <summary>
        /// With this constructor the model stays null, so any button click would throw.
        /// </summary>
        public UCRiassuntoMensile()
        {
            InitializeComponent();
        }

        // costruttore necessario al datacontext.
        public UCRiassuntoMensile(RiassuntoMensileVVM model)
        {
            InitializeComponent();

            this.model = model;

            // per evitare il problema del datacontext settao a null ho settato il datacontext delle usercontrol nel costruttore
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // Closes the whole page in the host, found by this name, rather than just this
            // control.
            InfoGlobali.ChiudiPagina("RiassuntoMensile");
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.StampaRiassunto();
        }

        private void btnBudget_Click(object sender, RoutedEventArgs e)
        {
            // The budget view is opened by the shared model; this control does not create it.
            model.VediPageBudget();
        }
    }
}
