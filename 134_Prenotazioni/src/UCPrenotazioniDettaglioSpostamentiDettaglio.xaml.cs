/*
 * Code-behind for the view that confirms a move detail, bound to the shared PrenotazioniVVM. Both
 * buttons call ConfermaSpostamentiDettaglio and differ only in the flag they pass: false from
 * Conferma, true from the new-detail button.
 */
using Controlli;
using Libreria;
using Prenotazioni.Model;
using Prenotazioni.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace Prenotazioni
{
    /// <summary>
    /// Interaction logic for UCPrenotazioniDettaglioSpostamentiDettaglio.xaml
    /// </summary>
    public partial class UCPrenotazioniDettaglioSpostamentiDettaglio : UserControl
    {
        private PrenotazioniVVM model;
        public UCPrenotazioniDettaglioSpostamentiDettaglio(PrenotazioniVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnConferma_Click(object sender, RoutedEventArgs e)
        {
            model.ConfermaSpostamentiDettaglio(false);
        }

        private void btnNuovodettaglio_Click(object sender, RoutedEventArgs e)
        {
            model.ConfermaSpostamentiDettaglio(true);
        }
    }
}
