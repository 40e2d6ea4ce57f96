/*
 * Code-behind for the view that picks guests and resources for a move, bound to the same
 * PrenotazioniVVM as the other move views. Double-clicking a row in listView2 selects that
 * resource through SelezionaOspitiSpostamento, the same call the move list view uses. The buttons
 * add a resource, confirm the guests or split them.
 */
using Controlli;
using Libreria;
using Prenotazioni.Model;
using Prenotazioni.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Prenotazioni
{
    /// <summary>
    /// Interaction logic for UCPrenotazioniDettaglioSpostamentiOspiti.xaml
    /// </summary>
    public partial class UCPrenotazioniDettaglioSpostamentiOspiti : UserControl
    {
        private PrenotazioniVVM model;
        public UCPrenotazioniDettaglioSpostamentiOspiti(PrenotazioniVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void listView2_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // With no selected row the double-click does nothing.
            if (listView2.SelectedItem == null)
                return;
            Prenotazionirisorse pc = listView2.SelectedItem as Prenotazionirisorse;
            model.SelezionaOspitiSpostamento(pc);
        }

        private void btnNuovaRisorsa_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiRisorsaSpostamento();
        }

        private void btnConferma_Click(object sender, RoutedEventArgs e)
        {
            model.ConfermaSpostamentiOspiti();
        }

        private void btnSepara_Click(object sender, RoutedEventArgs e)
        {
            // The two split buttons share SeparaOspiti and differ only in the flag: false here,
            // true from btnSeparaAltro.
            model.SeparaOspiti(false);
        }

        private void btnSeparaAltro_Click(object sender, RoutedEventArgs e)
        {
            model.SeparaOspiti(true);
        }
    }
}
