/*
 * Modal list of booking details. Confirming a row by double-click or with OK makes it the current
 * detail of the view model.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Prenotazioni.VVModel;

namespace Prenotazioni
{
    /// <summary>
    /// Logica di interazione per WPFPrenotazioniDettagli.xaml
    /// </summary>
    public partial class WPFPrenotazioniDettagli : Window
    {
        PrenotazioniVVM model;

        public WPFPrenotazioniDettagli(PrenotazioniVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            ConfermaDettaglio();    
        }

        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            ConfermaDettaglio();
        }
        /// <summary>
        /// Both handlers use this method, and it does nothing when no row is selected. It stores
        /// the selected item's Clone as DettaglioCorrente, calls CaricaTipologieVendita only after
        /// that replacement, and then closes with DialogResult true.
        /// </summary>
        private void ConfermaDettaglio()
        {
            if (listView1.SelectedItem == null) return;
            Model.Prenotazionidettaglio item = listView1.SelectedItem as Model.Prenotazionidettaglio;
            model.DettaglioCorrente = item.Clone() as Model.Prenotazionidettaglio;
            model.CaricaTipologieVendita();
            this.DialogResult = true;
            this.Close();
        }
    }

}
