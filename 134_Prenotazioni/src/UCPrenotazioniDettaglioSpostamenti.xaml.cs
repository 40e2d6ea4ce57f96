/*
 * Code-behind for the view that lists a booking's resources for a move; it binds to the shared
 * PrenotazioniVVM and forwards its events there. Double-clicking a row passes that resource to
 * SelezionaOspitiSpostamento, and the other-detail button calls SpostamentiAltroDettaglio.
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
    /// Interaction logic for UCPrenotazioniDettaglioSpostamenti.xaml
    /// </summary>
    public partial class UCPrenotazioniDettaglioSpostamenti : UserControl
    {
        private PrenotazioniVVM model;
        public UCPrenotazioniDettaglioSpostamenti(PrenotazioniVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnAltroDettaglio_Click(object sender, RoutedEventArgs e)
        {
            model.SpostamentiAltroDettaglio();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // A double-click on empty space leaves no selection, so nothing is forwarded.
            if (listView1.SelectedItem == null)
                return;
            Prenotazionirisorse pc = listView1.SelectedItem as Prenotazionirisorse;
            model.SelezionaOspitiSpostamento(pc);
        }
    }

}
