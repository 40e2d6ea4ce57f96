/*
 * Lists the article rows of a document to be fulfilled and lets the user fulfil them all at once,
 * partly, or row by row, with an optional stock column. The window and its caller share one
 * MovimentiMagazzinoVVM, which is also the DataContext, so changes made here reach the caller
 * through the model. The Totale and Parziale buttons pass "T" or "P" to
 * model.EvasionePreventiviOrdini and then close. Double-click or Enter on a row starts
 * EvasioneRigo, which can move down the list row by row. CalcoloGiacenze switches the existence
 * column between width 0 and 80, filling it with stock before showing it.
 */
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;
using Libreria;
using LibreriaMagazzino;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using MovimentiMagazzino.VVModel;

namespace MovimentiMagazzino
{
    /// <summary>
    /// Interaction logic for WPFMovimentiMagazzinoArticoliEvasione.xaml
    /// </summary>
    public partial class WPFMovimentiMagazzinoArticoliEvasione : Window
    {
        MovimentiMagazzinoVVM model = null;

        /// <summary>
        /// Does not build the XAML controls or set model; the handlers below rely on the
        /// constructor that takes a model.
        /// </summary>
        public WPFMovimentiMagazzinoArticoliEvasione()
        {
        }

        public WPFMovimentiMagazzinoArticoliEvasione(MovimentiMagazzinoVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        /// <summary>
        /// Hides Window.ShowDialog with a void version, so no dialog result is returned and the
        /// caller reads outcomes from the shared model.
        /// </summary>
        public new void ShowDialog()
        {
            base.ShowDialog();
        }

        /// <summary>
        /// The existence column starts collapsed to width 0 rather than removed, so CalcoloGiacenze
        /// can show it again by width alone; the column is found by bridator header text "Esistenza".
        /// </summary>
        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            var cv = ((GridView)lstMovimentiArticoli.View);
            model.ColonnaEsistenza = new GridViewColumn();
            model.ColonnaEsistenza = cv.Columns.FirstOrDefault(x => (x.Header != null) && x.Header.ToString() == "Esistenza");
            model.ColonnaEsistenza.Width = 0;
            // The same width CalcoloGiacenze restores when it hides the column again.
            Width = 850;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Close();
        }

        private void btnTotale_Click(object sender, RoutedEventArgs e)
        {
            model.EvasionePreventiviOrdini("T");
            Close();
        }

        private void btnParziale_Click(object sender, RoutedEventArgs e)
        {
            model.EvasionePreventiviOrdini("P");
            Close();
        }

        private void lstMovimentiArticoli_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // Double-click and Enter both route the selected row to EvasioneRigo.
            EvasioneRigo(lstMovimentiArticoli.SelectedItem);
                
        }
        private void lstMovimentiArticoli_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.Key == Key.Enter)
            {
                if (lstMovimentiArticoli.SelectedItem == null) return;
                EvasioneRigo(lstMovimentiArticoli.SelectedItem);
            }
        }

        /// <summary>
        /// Passes the row to model.QuantitaDaEvadere and, while that returns true, selects the next
        /// row and calls itself on it. With three rows, starting at row 0 with true each time: row
        /// 0 leads to row 1, row 1 to row 2, and row 2 gives position 3, which is not below Count,
        /// so the chain stops. A false result also stops it. Recursion depth grows with the number
        /// of rows processed.
        /// </summary>
        private void EvasioneRigo(object articoloselezionato)
        {
            ArticoliEvadere rigasel = articoloselezionato as ArticoliEvadere;

            
            bool swtot = model.QuantitaDaEvadere(rigasel);
            if (swtot)
            {
                var posizione = model.ListaArticoliEvadere.IndexOf(rigasel);
                posizione++;
                if (posizione < model.ListaArticoliEvadere.Count())
                {
                    var rigasuccessiva = model.ListaArticoliEvadere[posizione];
                    // Scrolls the next row into view and forces a layout pass before selecting it,
                    // so the row is visible when its own processing starts.
                    lstMovimentiArticoli.ScrollIntoView(rigasuccessiva);
                    lstMovimentiArticoli.UpdateLayout();
                    lstMovimentiArticoli.SelectedItem = rigasuccessiva;
                    EvasioneRigo(rigasuccessiva);
                }
            }
        }

        /// <summary>
        /// Works as a toggle. If the column is shown at width 80, it is hidden and the window
        /// shrinks. Otherwise stock is computed and the column is shown. An empty or null list
        /// leaves everything unchanged.
        /// </summary>
        private void CalcoloGiacenze(object sender, RoutedEventArgs e)
        {
            if (model.ColonnaEsistenza.Width == 80)
            {
                model.ColonnaEsistenza.Width = 0;
                Width = 850;
                return;
            }

            if (model.ListaArticoliEvadere == null || model.ListaArticoliEvadere.Count() == 0) return;

            ArticoliGiacenze artgiac = new ArticoliGiacenze();
            ObservableCollection<ArticoliGiacenze> listaarticoli = new ObservableCollection<ArticoliGiacenze>();
            ObservableCollection<DepositiGiacenze> listadepositi = new ObservableCollection<DepositiGiacenze>();
            // Builds one ArticoliGiacenze per row from the archived article, copying capacity and
            // prices only when they are not null or zero. Duplicate article ids give duplicate
            // entries.
            foreach (ArticoliEvadere rigo in model.ListaArticoliEvadere)
            {

                Articoli item = ArchiviProvider.GetArticolo((int)rigo.IdArticolo);

                artgiac = new ArticoliGiacenze();
                artgiac.Id = (int)rigo.IdArticolo;
                if (!FunzioniNumeriche.IsNullOrZero(item.Capacita)) artgiac.Capacita = item.Capacita;
                if (!FunzioniNumeriche.IsNullOrZero(item.PrezzoVendita)) artgiac.PrezzoVendita = item.PrezzoVendita.Value;
                if (!FunzioniNumeriche.IsNullOrZero(item.PrezzoAcquisto)) artgiac.PrezzoAcquisto = item.PrezzoAcquisto.Value;

                listaarticoli.Add(artgiac);
            }
            DepositiGiacenze dep = new DepositiGiacenze();
            // Only the current document's warehouse is used. First throws if no deposit in
            // ListaDepositi has that Id.
            int iddep = model.ListaDepositi.First(x => x.Id == model.ItemCorrente.IdDeposito).Id;
            dep.Id = iddep;
            listadepositi.Add(dep);

            // The same document date is passed as both start and end of the range, with bridator year
            // as the fiscal year.
            ObservableCollection<GiacenzeCalcolo> listagiacenze = Giacenze.CalcoloGiacenze(listaarticoli, listadepositi,
                                                   model.ItemCorrente.DataDocumento.Year, 1, model.ItemCorrente.DataDocumento, model.ItemCorrente.DataDocumento, model.DGMagazzino);


            // Results are matched back to rows by IdArticolo, and FirstOrDefault gives the value
            // only to the first row with that article. A negative existence, such as -2, turns the
            // background red; any other value leaves it black.
            foreach (var item in listagiacenze)
            {
                ArticoliEvadere articolo = model.ListaArticoliEvadere.FirstOrDefault(x => x.IdArticolo == item.IdArticolo);
                articolo.ColoreEsistenzaBack = Brushes.Black;
                if(articolo != null) articolo.Esistenza = item.Esistenza;
                if (articolo.Esistenza < 0) articolo.ColoreEsistenzaBack = Brushes.Red;
            }
            // Widens the window by 100 to 950 so the 80-wide column fits.
            model.ColonnaEsistenza.Width = 80;
            Width = 950;
        }
    }
}
