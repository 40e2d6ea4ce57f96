/*
 * Lets the user split a quantity to unload (Quantita) across an article's stock rows
 * (ListaEsistenze), where each row is told apart by expiry date, lot, serial number and fishing
 * origin and method codes. The caller fills the public properties before showing the window. On
 * load, the window drops grid columns for attributes that are not managed, sorts the rows and sets
 * focus. Quantities are assigned per row by double-click, by typing a serial number, or by the
 * automatic button. Saving writes each row as a movement record for the current warehouse movement
 * and for every movement returned as its source, deleting, updating or inserting records as
 * needed.
 */
using Controlli;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaMagazzino.Model;
using LibreriaMagazzino.VVModel;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using ListView = System.Windows.Controls.ListView;
using GridViewColumn = System.Windows.Controls.GridViewColumn;

namespace LibreriaMagazzino
{
    /// <summary>
    /// Logica di interazione per wpFLottiScadenzeMatricoleScarico.xaml
    /// </summary>
    public partial class WPFLottiScadenzeMatricoleScarico : Window, INotifyPropertyChanged
    {
        /// <summary>
        /// Raised by OnPropertyChanged, so WPF bindings to this window, which is its own
        /// DataContext, refresh when a property is assigned.
        /// </summary>
        public event PropertyChangedEventHandler PropertyChanged;

        private string articolo;
        public string Articolo
        {
            get { return articolo; }
            set
            {
                articolo = value;
                OnPropertyChanged("Articolo");
            }
        }

        /// <summary>
        /// Id of the warehouse movement being edited: new movement rows are attached to it, and its
        /// source movements are looked up from it when saving.
        /// </summary>
        private int idmovimentomagazzino;
        public int IdMovimentoMagazzino
        {
            get { return idmovimentomagazzino; }
            set
            {
                idmovimentomagazzino = value;
                OnPropertyChanged("IdMovimentoMagazzino");
            }
        }

        /// <summary>
        /// Existing movement rows of the current movement; AggiornaEsistenze matches them against
        /// the stock rows to decide whether to delete, update or insert.
        /// </summary>
        private ObservableCollection<Movimentazionearticoli> listamovimenti;
        public ObservableCollection<Movimentazionearticoli> ListaMovimenti
        {
            get { return listamovimenti; }
            set
            {
                listamovimenti = value;
                OnPropertyChanged("ListaMovimenti");
            }
        }
        /// <summary>
        /// Rows the quantity is distributed over; must be set before the window loads, because
        /// Window_Loaded sorts and sums it. OrdinaLista can replace it with a new, re-sorted
        /// collection.
        /// </summary>
        private ObservableCollection<EsistenzaMovimentazionearticoli> listaesistenze;
        public ObservableCollection<EsistenzaMovimentazionearticoli> ListaEsistenze
        {
            get { return listaesistenze; }
            set
            {
                listaesistenze = value;
                OnPropertyChanged("ListaEsistenze");
            }
        }

        /// <summary>
        /// Row currently being edited, set by a double-click or by a serial-number lookup;
        /// OrdinaLista keeps the same object, only its position changes.
        /// </summary>
        private EsistenzaMovimentazionearticoli esistenzaarticolo;
        public EsistenzaMovimentazionearticoli EsistenzaArticolo
        {
            get { return esistenzaarticolo; }
            set
            {
                esistenzaarticolo = value;
                OnPropertyChanged("EsistenzaArticolo");
            }
        }

        /// <summary>
        /// Target total; the exit button and the automatic fill compare the sum of
        /// QuantitaScaricata over all rows against it.
        /// </summary>
        private decimal quantita;
        public decimal Quantita
        {
            get { return quantita; }
            set
            {
                quantita = value;
                OnPropertyChanged("Quantita");
            }
        }

        /// <summary>
        /// Set to the selected row's stock in the double-click handler.
        /// </summary>
        public decimal? QuantitaPrecedente { get; set; }

        private int? idarticolosian;
        public int? IdArticoloSian
        {
            get { return idarticolosian; }
            set
            {
                idarticolosian = value;
                OnPropertyChanged("IdArticoloSian");
            }
        }
        /// <summary>
        /// When non-empty, replaces each row's own lot on the records written for source movements.
        /// </summary>
        private string lottosian;
        public string LottoSian
        {
            get { return lottosian; }
            set
            {
                lottosian = value;
                OnPropertyChanged("LottoSian");
            }
        }

        /// <summary>
        /// The three switches decide which grid columns survive DisabilitaCampi and which text box
        /// GetFocus selects.
        /// </summary>
        private bool swgestionescadenze;
        public bool swGestioneScadenze
        {
            get { return swgestionescadenze; }
            set
            {
                swgestionescadenze = value;
                OnPropertyChanged("swGestioneScadenze");
            }
        }
        private bool swgestionelotti;
        public bool swGestioneLotti
        {
            get { return swgestionelotti; }
            set
            {
                swgestionelotti = value;
                OnPropertyChanged("swGestioneLotti");
            }
        }
        private bool swgestionematricole;
        public bool swGestioneMatricole
        {
            get { return swgestionematricole; }
            set
            {
                swgestionematricole = value;
                OnPropertyChanged("swGestioneMatricole");
            }
        }

        /// <summary>
        /// When equal to "S", a row's quantity is toggled between 1 and 0 instead of being typed.
        /// </summary>
        private string gestionematricole;
        public string GestioneMatricole
        {
            get { return gestionematricole; }
            set
            {
                gestionematricole = value;
                OnPropertyChanged("GestioneMatricole");
            }
        }

        /// <summary>
        /// Bound to the serial-number box; DopoMatricola looks the row up by it and then clears it.
        /// </summary>
        private string matricola;
        public string Matricola
        {
            get { return matricola; }
            set
            {
                matricola = value;
                OnPropertyChanged("Matricola");
            }
        }
        private string lotto;
        public string Lotto
        {
            get { return lotto; }
            set
            {
                lotto = value;
                OnPropertyChanged("Lotto");
            }
        }
        private DateTime datascadenza;
        public DateTime DataScadenza
        {
            get { return datascadenza; }
            set
            {
                datascadenza = value;
                OnPropertyChanged("DataScadenza");
            }
        }
        /// <summary>
        /// Sum of QuantitaScaricata over all rows, recomputed only by OrdinaLista.
        /// </summary>
        private decimal quantitautilizzata;
        public decimal QuantitaUtilizzata
        {
            get { return quantitautilizzata; }
            set
            {
                quantitautilizzata = value;
                OnPropertyChanged("QuantitaUtilizzata");
            }
        }

        /// <summary>
        /// Filled from table 163 on load; table 164 fills the next list. Both lists feed the origin
        /// and method combo boxes.
        /// </summary>
        private ObservableCollection<Tabelle> listaoriginefao;
        public ObservableCollection<Tabelle> ListaOrigineFAO
        {
            get { return listaoriginefao; }
            set
            {
                listaoriginefao = value;
                OnPropertyChanged("ListaOrigineFAO");
            }
        }
        private ObservableCollection<Tabelle> listamodalitapesca;
        public ObservableCollection<Tabelle> ListaModalitaPesca
        {
            get { return listamodalitapesca; }
            set
            {
                listamodalitapesca = value;
                OnPropertyChanged("ListaModalitaPesca");
            }
        }
        /// <summary>
        /// Source of NrGiorniAvvisoScadenze. Whenever a chosen row has an expiry date, this
        /// property is dereferenced, so it must not be null then.
        /// </summary>
        private Dgmagazzino dgmagazzino;
        public Dgmagazzino DGMagazzino { get => dgmagazzino; set { dgmagazzino = value; OnPropertyChanged("DGMagazzino"); } }
        /// <summary>
        /// Setting DataContext to the window itself lets the XAML bind directly to the properties
        /// declared here.
        /// </summary>
        public WPFLottiScadenzeMatricoleScarico()
        {
            InitializeComponent();
            DataContext = this;
        }
        /// <summary>
        /// Hides Window.ShowDialog and discards its nullable bool result, so callers read the
        /// outcome from the stored records rather than from a return value.
        /// </summary>
        public new void ShowDialog()
        {
            base.ShowDialog();
        }
        private LibreriaMagazzinoVVM model;
        /// <summary>
        /// Order matters: the lookup lists are loaded before columns are hidden, the rows are
        /// sorted once so already assigned rows show first, and focus is set last.
        /// </summary>
        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            ListaOrigineFAO = GestoreTabelle.GetTabelle(163, ValoreNullo.NN);
            ListaModalitaPesca = GestoreTabelle.GetTabelle(164, ValoreNullo.NN);
            DisabilitaCampi();
            OrdinaLista();
            GetFocus();
        }
        /// <summary>
        /// Columns are found by header text, so these strings must match the headers in the XAML
        /// exactly.
        /// </summary>
        private void DisabilitaCampi()
        {
            ListView grd = lstEsistenze;
            GridView gridview = (GridView)grd.View;
            if (!this.swGestioneScadenze)
            {
                GridViewColumn removecol = gridview.Columns.FirstOrDefault(x => x.Header.ToString() == "Scadenza");
                gridview.Columns.Remove(removecol);
            }
            if (!this.swGestioneMatricole)
            {
                GridViewColumn removecol = gridview.Columns.FirstOrDefault(x => x.Header.ToString() == "Matricola");
                gridview.Columns.Remove(removecol);
            }
            if (!this.swGestioneLotti)
            {
                GridViewColumn removecol = gridview.Columns.FirstOrDefault(x => x.Header.ToString() == "Lotto");
                gridview.Columns.Remove(removecol);
            }

            // A null answer from the activation check counts as inactive. In that case the origin
            // and method combos, their labels and both grid columns are hidden.
            if (!(Varie.controlloattivazionemodulo(84, DateTime.Today) ?? false))
            {
                cmbOrigine.Visibility = Visibility.Hidden;
                lblOrigine.Visibility = Visibility.Hidden;
                GridViewColumn removecol1 = gridview.Columns.FirstOrDefault(x => x.Header.ToString() == "Origine FAO");
                gridview.Columns.Remove(removecol1);
                cmbModalita.Visibility = Visibility.Hidden;
                lblModalita.Visibility = Visibility.Hidden;
                removecol1 = gridview.Columns.FirstOrDefault(x => x.Header.ToString() == "Modalità Pesca");
                gridview.Columns.Remove(removecol1);
            }
        }

        /// <summary>
        /// Saves and closes only when the assigned total equals Quantita or the user confirms
        /// otherwise. Example: Quantita 10 with rows summing to 8 shows a Yes/No prompt that
        /// defaults to No, and only Yes saves. This handler and a complete automatic fill are the
        /// only paths here that call AggiornaEsistenze.
        /// </summary>
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            decimal quantitascaricata = ListaEsistenze.Sum(x => x.QuantitaScaricata);
            bool condizione = true;
            if (quantitascaricata != Quantita)
            {
                condizione = false;
                if (MessageBox.Show("Quantità diversa dalla quantità imputata", InfoGlobali.TitoloMessaggio,
                    MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes)
                    condizione = true;
            }
            if (condizione)
            {
                AggiornaEsistenze();
                Close();
            }
        }

        private void lstEsistenze_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            int valorepredefinito = 1;
            if (lstEsistenze.SelectedItem == null)
                return;
            EsistenzaArticolo = lstEsistenze.SelectedItem as EsistenzaMovimentazionearticoli;
            // Prefills an untouched row with what is still missing, clamped to its stock. Example:
            // Quantita 10, other rows 6, stock 3 gives 10-6=4, capped to 3. If other rows already
            // total 12, then 10-12=-2, so the row takes Quantita, 10, and is then capped to its
            // stock.
            if (EsistenzaArticolo.QuantitaScaricata == decimal.Zero && GestioneMatricole != "S")
            {
                decimal quantitascaricata = ListaEsistenze.Sum(x => x.QuantitaScaricata);
                EsistenzaArticolo.QuantitaScaricata = Quantita - quantitascaricata;
                if (EsistenzaArticolo.QuantitaScaricata < decimal.Zero)
                    EsistenzaArticolo.QuantitaScaricata = Quantita;
                if (EsistenzaArticolo.QuantitaScaricata > EsistenzaArticolo.Esistenza)
                    EsistenzaArticolo.QuantitaScaricata = EsistenzaArticolo.Esistenza;
            }
            decimal? rispostadecimale = null;
            QuantitaPrecedente = EsistenzaArticolo.Esistenza;
            // In serial mode each double-click toggles the row: 0 becomes 1, and any other value
            // becomes 0.
            if (GestioneMatricole == "S")
            {
                if (EsistenzaArticolo.QuantitaScaricata == decimal.Zero)
                    rispostadecimale = valorepredefinito;
                else
                    rispostadecimale = 0;
            }
            else
            {
                // Offers the prefilled value as the default. When the input returns null, the row
                // keeps the prefill written above.
                rispostadecimale = VarieMagazzino.InputDecimali("Quantita da scaricare", EsistenzaArticolo.QuantitaScaricata,
                7, 5);
            }
            if (rispostadecimale != null)
            {
                // A value above the row's stock is accepted only under licence code "738".
                // Otherwise the user sees an error and the row is reset to zero.
                if (rispostadecimale <= (decimal)EsistenzaArticolo.Esistenza || InfoGlobali.LicenzaUso == "738")
                    EsistenzaArticolo.QuantitaScaricata = (decimal)rispostadecimale;
                else
                {
                    MessageBox.Show("Quantità maggiore dell' esistenza", InfoGlobali.TitoloMessaggio,
                        MessageBoxButton.OK, MessageBoxImage.Error);
                    EsistenzaArticolo.QuantitaScaricata = decimal.Zero;
                }
                // Expiry checks run only for rows that end up with a quantity. They warn without
                // blocking the choice.
                if (EsistenzaArticolo.QuantitaScaricata != decimal.Zero)
                {
                    if (!EsistenzaArticolo.DataScadenza.IsNullOrZero() && EsistenzaArticolo.DataScadenza < DateTime.Now.Date)
                        MessageBox.Show("Articolo con data scadenza scaduta", InfoGlobali.TitoloMessaggio,
                            MessageBoxButton.OK, MessageBoxImage.Warning);
                    else
                    {
                        // Warns when the expiry date minus the warning days is before today.
                        // Example: expiry on the 20th with 5 days gives the 15th, so the warning
                        // appears from the 16th on.
                        if (!EsistenzaArticolo.DataScadenza.IsNullOrZero() && !DGMagazzino.NrGiorniAvvisoScadenze.IsNullOrZero() && EsistenzaArticolo.DataScadenza.Value.AddDays(-DGMagazzino.NrGiorniAvvisoScadenze.Value) < DateTime.Now.Date)
                        {
                            MessageBox.Show("Articolo con scadenza prossima ", InfoGlobali.TitoloMessaggio,
                            MessageBoxButton.OK, MessageBoxImage.Warning);
                        }
                    }
                }
                    
            }
            // Re-sorts and refreshes QuantitaUtilizzata after every double-click, even when the
            // input was cancelled.
            OrdinaLista();
        }
        /// <summary>
        /// Sorts by QuantitaScaricata, highest first, so assigned rows rise to the top. LINQ's
        /// OrderByDescending is stable, so rows with equal quantities keep their previous order.
        /// With nothing assigned, the list is left untouched.
        /// </summary>
        private void OrdinaLista()
        {
            if (ListaEsistenze.Count(x => x.QuantitaScaricata != decimal.Zero) > 0)
                ListaEsistenze = new ObservableCollection<EsistenzaMovimentazionearticoli>(ListaEsistenze.OrderByDescending(z => z.QuantitaScaricata));
            QuantitaUtilizzata = ListaEsistenze.Sum(x => x.QuantitaScaricata);
        }
        /// <summary>
        /// Fills unpicked batches oldest load first until the total reaches Quantita. Each batch
        /// takes the smaller of bridator stock and what is still missing. Example: Quantita 10, batches
        /// of 4 and 8 loaded in that order give 4 and 6. Batches already set by hand are kept, and
        /// their total counts against Quantita.
        /// </summary>
        private void btnAutomatico_Click(object sender, RoutedEventArgs e)
        {
            decimal quantitascaricata;
            quantitascaricata = 0;
            // Rows are visited by DataCarico, and the total is re-summed at each step, so
            // quantities filled earlier in the loop count toward the remainder.
            foreach (EsistenzaMovimentazionearticoli esistenza in ListaEsistenze.OrderBy(d => d.DataCarico))
            {
                if (esistenza.QuantitaScaricata == decimal.Zero)
                {
                    quantitascaricata = ListaEsistenze.Sum(x => x.QuantitaScaricata);
                    if (quantitascaricata != Quantita)
                    {
                        // In serial mode each unpicked row gets exactly 1 while the total still
                        // differs from Quantita.
                        if (GestioneMatricole == "S")
                            esistenza.QuantitaScaricata = decimal.One;
                        else
                        {
                            decimal qtadasc = Quantita - quantitascaricata;
                            if (qtadasc > esistenza.Esistenza)
                                esistenza.QuantitaScaricata = esistenza.Esistenza;
                            else
                                esistenza.QuantitaScaricata = qtadasc;
                            // A remainder that is negative, because manual rows already exceed
                            // Quantita, is clamped to zero for unpicked rows.
                            if (esistenza.QuantitaScaricata < decimal.Zero)
                                esistenza.QuantitaScaricata = decimal.Zero;
                        }
                    }
                }
                // Expiry warnings run for every row with a quantity, including rows set by hand
                // before the button was pressed.
                if (esistenza.QuantitaScaricata != decimal.Zero)
                {
                    if (!esistenza.DataScadenza.IsNullOrZero() && esistenza.DataScadenza < DateTime.Now.Date)
                        MessageBox.Show("Articolo con data scadenza scaduta", InfoGlobali.TitoloMessaggio,
                            MessageBoxButton.OK, MessageBoxImage.Warning);
                    else
                    {
                        if (!esistenza.DataScadenza.IsNullOrZero() && !DGMagazzino.NrGiorniAvvisoScadenze.IsNullOrZero() && esistenza.DataScadenza.Value.AddDays(-DGMagazzino.NrGiorniAvvisoScadenze.Value) < DateTime.Now.Date)
                        {
                            MessageBox.Show("Articolo con scadenza prossima ", InfoGlobali.TitoloMessaggio,
                            MessageBoxButton.OK, MessageBoxImage.Warning);
                        }
                    }
                }
            }
            quantitascaricata = ListaEsistenze.Sum(x => x.QuantitaScaricata);
            // Saves and closes only on an exact match. Otherwise the window stays open with the
            // partial fill and no message, and OrdinaLista is not called here.
            if (quantitascaricata == Quantita)
            {
                AggiornaEsistenze();
                Close();
            }

        }

        /// <summary>
        /// Writes the current movement first, without a lot override. Then, for each source
        /// movement, it loads that movement's rows and writes the same per-row quantities with
        /// LottoSian as the lot.
        /// </summary>
        private void AggiornaEsistenze()
        {
            AggiornaEsistenze(ListaMovimenti, IdMovimentoMagazzino, string.Empty);
            ObservableCollection<Movimentimagazzinoarticoli> elencomovimentiprovenienza = MovimentiMagazzino.GetMovimentiProvenienza(IdMovimentoMagazzino);
            foreach (Movimentimagazzinoarticoli movimento in elencomovimentiprovenienza)
            {
                ObservableCollection<Movimentazionearticoli> lista = MovimentiMagazzino.GetMovimentiArticoli(movimento.Id);
                AggiornaEsistenze(lista, movimento.Id, LottoSian);
            }
        }

        /// <summary>
        /// Rows are matched on expiry date, lot, serial number and both fishing codes, and only the
        /// first match is used.
        /// </summary>
        private void AggiornaEsistenze(ObservableCollection<Movimentazionearticoli> elencomovimenti, int idmovmag, string lotto)
        {
            // Zero quantities are handled first: a row that matches an entry left at zero is
            // deleted, so deselecting a batch also removes bridator earlier movement. This pass always
            // matches on the entry's own lot, never on the lotto argument.
            foreach (EsistenzaMovimentazionearticoli esistenza in ListaEsistenze.Where(x => x.QuantitaScaricata == decimal.Zero))
            {
                Movimentazionearticoli movimenti = elencomovimenti.Where(dati => dati.DataScadenza == esistenza.DataScadenza
                && dati.Lotto == esistenza.Lotto && dati.Matricola == esistenza.Matricola
                && dati.CodiceOriginePesca == esistenza.CodiceOriginePesca && dati.CodiceModalitaPesca == esistenza.CodiceModalitaPesca).FirstOrDefault();
                if (movimenti != null)
                    MovimentiMagazzino.CancellaMovimento(movimenti);
            }
            foreach (var esistenza in ListaEsistenze.Where(x => x.QuantitaScaricata != decimal.Zero))
            {
                // A non-empty lotto argument replaces the row's lot both for matching and for any
                // inserted record.
                string lottoappoggio = esistenza.Lotto;
                if (!string.IsNullOrEmpty(lotto))
                    lottoappoggio = lotto;
                Movimentazionearticoli movimenti = elencomovimenti.Where(dati => dati.DataScadenza == esistenza.DataScadenza 
                && dati.Lotto == lottoappoggio && dati.Matricola == esistenza.Matricola
                && dati.CodiceOriginePesca == esistenza.CodiceOriginePesca && dati.CodiceModalitaPesca == esistenza.CodiceModalitaPesca).FirstOrDefault();
                // An existing record takes the new quantity. Without a match, a record is built
                // from the same key fields under idmovmag, so the two paths store identical keys.
                if (movimenti != null)
                {
                    movimenti.Quantita = esistenza.QuantitaScaricata;
                    MovimentiMagazzino.AggiornaMovimento(movimenti);
                }
                else
                {
                    movimenti = new Movimentazionearticoli();
                    movimenti.IdMovimentiMagazzinoArticoli = idmovmag;
                    movimenti.DataScadenza = esistenza.DataScadenza;
                    movimenti.Lotto = lottoappoggio;
                    movimenti.Matricola = esistenza.Matricola;
                    movimenti.Quantita = esistenza.QuantitaScaricata;
                    movimenti.CodiceOriginePesca = esistenza.CodiceOriginePesca;
                    movimenti.CodiceModalitaPesca = esistenza.CodiceModalitaPesca;
                    MovimentiMagazzino.AggiornaMovimento(movimenti);
                }
            }
        }

        /// <summary>
        /// Focus goes to the first managed field in the order expiry date, lot, serial number. If
        /// none is managed, focus is left as it is.
        /// </summary>
        private void GetFocus()
        {
            if (swGestioneScadenze)
                txtDataScadenza.Focus();
            else
                if (swGestioneLotti)
                txtLotto.Focus();
            else
                    if (swGestioneMatricole)
                txtMatricola.Focus();
        }

        private void txtMatricola_LostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            DopoMatricola();
        }

        /// <summary>
        /// Finds the first row whose serial number equals the typed text. If none matches, nothing
        /// changes and the text stays in the box.
        /// </summary>
        private void DopoMatricola()
        {
            int valorepredefinito = 1;
            EsistenzaArticolo = ListaEsistenze.Where(dati => dati.Matricola == Matricola).FirstOrDefault();
            if (EsistenzaArticolo != null)
            {
                // Same remainder prefill as the double-click handler. Unlike that handler, this
                // path has no stock check and no expiry warnings.
                if (EsistenzaArticolo.QuantitaScaricata == decimal.Zero && GestioneMatricole != "S")
                {
                    decimal quantitascaricata = ListaEsistenze.Sum(x => x.QuantitaScaricata);
                    EsistenzaArticolo.QuantitaScaricata = Quantita - quantitascaricata;
                    if (EsistenzaArticolo.QuantitaScaricata < decimal.Zero)
                        EsistenzaArticolo.QuantitaScaricata = Quantita;
                    if (EsistenzaArticolo.QuantitaScaricata > EsistenzaArticolo.Esistenza)
                        EsistenzaArticolo.QuantitaScaricata = EsistenzaArticolo.Esistenza;
                }
                decimal? rispostadecimale = null;
                // In serial mode the row toggles between 1 and 0, matching the double-click
                // behaviour.
                if (GestioneMatricole == "S")
                {
                    if (EsistenzaArticolo.QuantitaScaricata == decimal.Zero)
                        rispostadecimale = valorepredefinito;
                    else
                    {
                        decimal qtadasc;
                        qtadasc = 0;
                        rispostadecimale = qtadasc;
                    }
                }
                else
                {
                    rispostadecimale = VarieMagazzino.InputDecimali("Quantita da scaricare", EsistenzaArticolo.QuantitaScaricata,
                    7, 5);
                }
                if (rispostadecimale != null)
                    EsistenzaArticolo.QuantitaScaricata = (decimal)rispostadecimale;
                // Clears the box for the next entry, then re-sorts and updates QuantitaUtilizzata.
                Matricola = string.Empty;
                OrdinaLista();
            }
        }

        /// <summary>
        /// Enter runs the same lookup as leaving the box, so a serial number can be confirmed
        /// without moving focus.
        /// </summary>
        private void txtMatricola_KeyUp(object sender, KeyEventArgs e)
        {
            if (e.Key == Key.Enter)
                DopoMatricola();
        }

        /// <summary>
        /// The null-conditional call makes raising the event a no-op when nothing is subscribed.
        /// </summary>
        protected void OnPropertyChanged(string propertyName)
        {
            PropertyChanged?.Invoke(this, new PropertyChangedEventArgs(propertyName));
        }
    }
}
