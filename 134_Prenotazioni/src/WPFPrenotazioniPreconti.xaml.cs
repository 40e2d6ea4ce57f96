/*
 * Lists the cash records passed in and prints a pre-bill through the model for the one that is
 * double-clicked. The window stays open so several can be printed. The hiding ShowDialog returns
 * whichever row is selected at close, or null.
 */
using Prenotazioni.Model;
using Prenotazioni.VVModel;
using System.Collections.ObjectModel;
using System.Windows;
using System.Windows.Input;

namespace Prenotazioni
{
    /// <summary>
    /// Logica di interazione per WPFPrenotazioniPreconti.xaml
    /// </summary>
    public partial class WPFPrenotazioniPreconti : Window
    {
        #region Properties
        public Cassa CassaSelezionata { get; set; }
        #endregion
        private PrenotazioniVVM model;
        public Cassa ShowDialog()
        {
            base.ShowDialog();
            if (this.listView1.SelectedItem != null)
                return this.listView1.SelectedItem as Cassa;
            else
                return null;

        }

        #region Construtors
        public WPFPrenotazioniPreconti(PrenotazioniVVM model, ObservableCollection<Cassa> lista)
        {
            // Inizializza i componenti
            InitializeComponent();
            this.DataContext = this;
            this.model = model;
            // Rows come from the caller's list, not from the DataContext.
            this.listView1.ItemsSource = lista;
        }
        #endregion
        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // A double-click with no row selected does nothing.
            if (this.listView1.SelectedItem == null)
                return;

            Cassa selezione = this.listView1.SelectedItem as Cassa;
            model.StampaPreconto(selezione);
        }
    }
}
