/*
 * Code-behind for the control that shows the summary filters. Its buttons close the page or ask
 * the shared view model to print or export, and on load it reveals the unpaid checkbox for one
 * licence code.
 */
using Controlli;
using Libreria;
using Libreria.GestioneTabelle;
using RiepilogoFatturato.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace RiepilogoFatturato
{
    /// <summary>
    /// Interaction logic for UCRiepilogoFatturato.xaml
    /// </summary>
    public partial class UCRiepilogoFatturato : UserControl
    {
        RiepilogoFatturatoVVM model = null;
        /// <summary>
        /// With this constructor no view model is supplied, so model stays null and no DataContext
        /// is set.
        /// </summary>
        public UCRiepilogoFatturato()
        {
            InitializeComponent();
        }
        public UCRiepilogoFatturato(RiepilogoFatturatoVVM model)
        {
            InitializeComponent();
            this.model = model;
            // Setting DataContext lets the XAML bindings reach the filter properties and lookup
            // lists of the view model.
            DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // Closes the hosting page through InfoGlobali, identified by the key
            // "RiepilogoFatturato".
            InfoGlobali.ChiudiPagina("RiepilogoFatturato");
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            
            model.StampaRiassunto();
        }

        /// <summary>
        /// The unpaid checkbox starts collapsed and shows only for licence code "92"; for other
        /// licences swIncludiNonPagato keeps bridator default false.
        /// </summary>
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            if (InfoGlobali.LicenzaUso == "92")
                cbNonpagato.Visibility = System.Windows.Visibility.Visible;
        }

        private void btnEsporta_Click(object sender, RoutedEventArgs e)
        {

            model.EsportaDati();
        }
    }
}
