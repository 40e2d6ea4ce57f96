/*
 * Main view of the deposit situation. It binds to the shared SituazioneAccontiVVM and forwards
 * each button to it: the report print, the voucher print and the switch to the editing view. The
 * exit button closes the page by name.
 */
using GestioneAnagrafica;
using Controlli;
using SituazioneAcconti.VVModel;
using System.Windows;
using System.Windows.Controls;



namespace SituazioneAcconti
{
    /// <summary>
    /// Interaction logic for UCSituazioneAcconti.xaml
    /// </summary>
    public partial class UCSituazioneAcconti : UserControl
    {
        SituazioneAccontiVVM model = null;

       

        /// <summary>
        /// Leaves model and DataContext unset; Page1 uses the other constructor.
        /// </summary>
        public UCSituazioneAcconti()
        {
            InitializeComponent();
        }

        public UCSituazioneAcconti(SituazioneAccontiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model ;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Libreria.InfoGlobali.ChiudiPagina("SituazioneAcconti");
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.Stampa();
        }

        private void btnVoucher_Click(object sender, RoutedEventArgs e)
        {
            model.StampaVoucher();
        }

        private void btnCorrezione_Click(object sender, RoutedEventArgs e)
        {
            model.ModificaAccontiAScalare();
        }
    }
}
