/*
 * Shows a list of guests that are present, bound to a view model that is shared with the other
 * screens. Double-clicking a row finds the booking from the row's Progressivo and asks the model
 * to start editing it. Only if that succeeds does it open the detail whose ListaComponenti holds
 * the row's IdComponente.
 */
using Prenotazioni.VVModel;
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using Prenotazioni.Model;
using Libreria;

namespace Prenotazioni
{
    /// <summary>
    /// Logica di interazione per UCPrenotazioniPresenti.xaml
    /// </summary>
    public partial class UCPrenotazioniPresenti : UserControl
    {
        PrenotazioniVVM model = null;

        ContextMenu contextmenu = new ContextMenu();

        /// <summary>
        /// This constructor skips InitializeComponent and leaves model null, so only the
        /// constructor that takes a model gives a usable control.
        /// </summary>
        public UCPrenotazioniPresenti()
        {
        }
        public UCPrenotazioniPresenti(PrenotazioniVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // The list gets a new, empty ContextMenu that belongs to this instance alone.
            this.listView1.ContextMenu = contextmenu;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoPage.EsciPage(model.ListaUC);
        }

        private void listView1_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            Presenti ospite = (Presenti)listView1.SelectedItem;
            if (ospite == null)
                return;

            Prenotazioni.Model.Prenotazioni prenotazione = model.GetPrenotazione(ospite.Progressivo);

            // When Modifica returns false, the detail step is skipped.
            if (!model.Modifica(prenotazione))
                return;

            // Picks the first detail with at least one component whose Id matches; it yields null
            // when no detail matches.
            Prenotazionidettaglio dettaglio = prenotazione.ListaDettaglio.FirstOrDefault(x => x.ListaComponenti.Where(z => z.Id == ospite.IdComponente).Count() != 0);

            model.ModificaDettaglio(dettaglio);
        }
    }
}
