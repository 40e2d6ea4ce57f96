using AutoliquidazioneInail.VVModel;
using Libreria;
using System.Windows;
using System.Windows.Controls;

namespace AutoliquidazioneInail
{
    /// <summary>
    /// Rappresenta la pagina secondaria con i salari per voce per i dipendenti
    /// </summary>
    public partial class UCAutoliquidazioneInailDipendenti2 : UserControl
    {
        /// <summary>
        /// Crea un'istanza del viewmodel che comanda questa userControl.
        /// </summary>
        AutoliquidazioneInailVVM model = null;

        /// <summary>
        /// Inizializza i controlli presenti nella page
        /// </summary>
        public UCAutoliquidazioneInailDipendenti2()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Inizializza i controlli presenti nella page
        /// </summary>
        public UCAutoliquidazioneInailDipendenti2(AutoliquidazioneInailVVM model)
        {
            InitializeComponent();
            this.model = model; ;
            DataContext = model;

        }

        /// <summary>
        /// Chiude questa pagina
        /// </summary>
        private void Esci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageDipendenti();
        }

        /// <summary>
        /// torna alla page 1
        /// </summary>
        private void Indietro_Click(object sender, RoutedEventArgs e)
        {
            // Switching page reuses the shared stack and view model, so data entered here is kept.
            InfoPage.CambiaPage<UCAutoliquidazioneInailDipendenti1>(model.ListaUC, model);
        }

        /// <summary>
        /// Apre la page3
        /// </summary>
        private void Avanti_Click(object sender, RoutedEventArgs e)
        {
            InfoPage.CambiaPage<UCAutoliquidazioneInailDipendenti3>(model.ListaUC, model);
        }

        /// <summary>
        /// The premiums are recalculated on every load, so entries made on page 1 show up whenever
        /// this page is reached.
        /// </summary>
        void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.CalcoloPremi();
        }
        void CalcoloPremi(object sender, RoutedEventArgs e)
        {
            model.CalcoloPremi();
        }
    }
}
