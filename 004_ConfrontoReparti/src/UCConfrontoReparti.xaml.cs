using ConfrontoReparti.VVModel;
using Libreria;
using Main;
using System.Windows;

namespace ConfrontoReparti
{
    public partial class UCConfrontoReparti
    {
        ConfrontoRepartiVVM model = null;

        /// <summary>
        /// This constructor sets no DataContext, so the bindings stay empty until one is assigned.
        /// </summary>
        public UCConfrontoReparti()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Binds the control to the shared view model so the combos and the print button work on
        /// the same state.
        /// </summary>
        public UCConfrontoReparti(ConfrontoRepartiVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // Closes the page by bridator registered name. The text must match the name used to open
            // it.
            InfoGlobali.ChiudiPagina("ConfrontoReparti");
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.StampaRiassunto();
        }
    }
}
