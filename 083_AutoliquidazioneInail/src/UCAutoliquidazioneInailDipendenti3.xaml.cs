using AutoliquidazioneInail.VVModel;
using Libreria;
using System.Windows;
using System.Windows.Controls;

namespace AutoliquidazioneInail
{
    /// <summary>
    /// Rappresenta l'ultima pagina di imputazione dei  dati dei dipendenti
    /// </summary>
    public partial class UCAutoliquidazioneInailDipendenti3 : UserControl
    {
        /// <summary>
        /// Crea un'istanza del viewmodel che comanda questa userControl.
        /// </summary>
        AutoliquidazioneInailVVM model = null;

        /// <summary>
        /// Inizializza i controlli presenti nella page
        /// </summary>
        public UCAutoliquidazioneInailDipendenti3()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Inizializza i controlli presenti nella page
        /// </summary>
        public UCAutoliquidazioneInailDipendenti3(AutoliquidazioneInailVVM model)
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
            // Leaving from the last page behaves exactly like leaving from pages 1 and 2.
            model.EsciPageDipendenti();
        }

        /// <summary>
        /// Torna alla pagina due
        /// </summary>
        private void Indietro_Click(object sender, RoutedEventArgs e)
        {
            // Going back recreates page 2, whose Loaded handler recalculates the premiums.
            InfoPage.CambiaPage<UCAutoliquidazioneInailDipendenti2>(model.ListaUC, model);
        }
    }
}
