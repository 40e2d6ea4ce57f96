using Libreria.GestioneTabelle;
using Prenotazioni.VVModel;
using System.Collections.ObjectModel;
using System.Windows;

namespace Prenotazioni
{
    /// <summary>
    /// Picks one of the boards that the price list offers for the stay's room type.
    /// </summary>
    public partial class WPFPrenotazioniArrangiamentoSeleziona : Window
    {
        private bool swconfermato;
        public ObservableCollection<Tabelle> ListaArrangiamenti { get; set; }
        public Tabelle Arrangiamento { get; set; }

        public WPFPrenotazioniArrangiamentoSeleziona(PrenotazioniVVM model, ObservableCollection<Tabelle> lista)
        {
            ListaArrangiamenti = lista;
            InitializeComponent();
            DataContext = this;
        }

        /// <summary>
        /// Hides Window.ShowDialog so that it returns the chosen board, or null if cancelled.
        /// </summary>
        public new Tabelle ShowDialog()
        {
            base.ShowDialog();
            return swconfermato ? Arrangiamento : null;
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            if (Arrangiamento == null) return;
            swconfermato = true;
            Close();
        }
    }
}
