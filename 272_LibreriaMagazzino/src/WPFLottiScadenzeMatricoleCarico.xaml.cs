/*
 * Splits the quantity expected for one article on one stock document into rows, each with an
 * expiry date, lot or serial number, and optionally a FAO origin, a fishing method and an attached
 * PDF certificate. Window_Loaded reads the switches and Mesi, so they take effect only if set
 * before the window loads. It then fills the two lookup lists, hides the unused fields, and opens
 * the first row or a new one. Each save goes through AggiornaMovimento, which validates the row,
 * warns about repeats and excess quantity, and writes the row and any certificate through
 * MovimentiMagazzino. Leaving compares the sum of the rows with Quantita.
 */
using GestioneAnagrafica;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaMagazzino.Model;
using LibreriaMagazzino.VVModel;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;
using System.Windows.Shapes;
using System.Collections.ObjectModel;
using Varie = Libreria.Varie;

namespace LibreriaMagazzino
{
    /// <summary>
    /// Logica di interazione per WPFLottiScadenzeMatricoleCarico.xaml
    /// </summary>
    public partial class WPFLottiScadenzeMatricoleCarico : Window, INotifyPropertyChanged
    {
        private string articolo;
        private Int32 idarticolo;
        private Int32 iddeposito;
        private ObservableCollection<LibreriaMagazzino.Model.Movimentazionearticoli> listamovimenti;
        private LibreriaMagazzino.Model.Movimentazionearticoli movimentocorrente;
        private Int32 idmovimentomagazzino;
        private DateTime datadocumento;
        private decimal quantita;
        private bool swgestionescadenze;
        private bool swgestionelotti;
        private bool swgestionematricole;
        /// <summary>
        /// When this holds "S", every row is forced to quantity 1 and the quantity box is disabled
        /// (see AggiungiMovimento).
        /// </summary>
        private string gestionematricole;
        /// <summary>
        /// While true, the update button searches the rows with the entered values instead of
        /// saving (see AggiornaRigo).
        /// </summary>
        private bool swricerca;
        /// <summary>
        /// Nullable three-state flag; only an explicit true keeps the window open once the rows add
        /// up to Quantita.
        /// </summary>
        private bool? swlottichiusuracarico;
        private ObservableCollection<Tabelle> listaoriginefao;
        private ObservableCollection<Tabelle> listamodalitapesca;
        /// <summary>
        /// Number of months added to DataDocumento to propose an expiry date for new rows; null or
        /// zero proposes none.
        /// </summary>
        private int? mesi;
        LibreriaMagazzinoVVM model;

        public event PropertyChangedEventHandler PropertyChanged;

        #region Proprieta
        public string Articolo
        {
            get
            {
                return articolo;
            }
            set
            {
                articolo = value;
                this.OnPropertyChanged("Articolo");
            }
        }

        public Int32 IdArticolo
        {
            get
            {
                return idarticolo;
            }
            set
            {
                idarticolo = value;
                this.OnPropertyChanged("IdArticolo");
            }
        }

        public Int32 IdDeposito
        {
            get
            {
                return iddeposito;
            }
            set
            {
                iddeposito = value;
                this.OnPropertyChanged("IdDeposito");
            }
        }

        public ObservableCollection<LibreriaMagazzino.Model.Movimentazionearticoli> ListaMovimenti
        {
            get
            {
                return listamovimenti;
            }
            set
            {
                listamovimenti = value;
                this.OnPropertyChanged("ListaMovimenti");
            }
        }

        public LibreriaMagazzino.Model.Movimentazionearticoli MovimentoCorrente
        {
            get
            {
                return movimentocorrente;
            }
            set
            {
                movimentocorrente = value;
                this.OnPropertyChanged("MovimentoCorrente");
            }
        }

        public Int32 IdMovimentoMagazzino
        {
            get
            {
                return idmovimentomagazzino;
            }
            set
            {
                idmovimentomagazzino = value;
                this.OnPropertyChanged("IdMovimentoMagazzino");
            }
        }

        public DateTime DataDocumento
        {
            get
            {
                return datadocumento;
            }
            set
            {
                datadocumento = value;
                this.OnPropertyChanged("DataDocumento");
            }
        }

        /// <summary>
        /// Expected total for all rows. It sets the remainder proposed for a new row, the excess
        /// warning on save, automatic closing, and the exit check.
        /// </summary>
        public decimal Quantita
        {
            get
            {
                return quantita;
            }
            set
            {
                quantita = value;
                this.OnPropertyChanged("Quantita");
            }
        }

        /// <summary>
        /// The three swGestione switches hide fields and grid columns in DisabilitaCampi and pick
        /// the first field to focus in GetFocus, in the order expiry, lot, serial number.
        /// </summary>
        public bool swGestioneScadenze
        {
            get
            {
                return swgestionescadenze;
            }
            set
            {
                swgestionescadenze = value;
                this.OnPropertyChanged("swGestioneScadenze");
            }
        }

        public bool swGestioneLotti
        {
            get
            {
                return swgestionelotti;
            }
            set
            {
                swgestionelotti = value;
                this.OnPropertyChanged("swGestioneLotti");
            }
        }

        public bool swGestioneMatricole
        {
            get
            {
                return swgestionematricole;
            }
            set
            {
                swgestionematricole = value;
                this.OnPropertyChanged("swGestioneMatricole");
            }
        }

        /// <summary>
        /// Compared with "S" in AggiungiMovimento; any other value leaves the quantity editable.
        /// </summary>
        public string GestioneMatricole
        {
            get
            {
                return gestionematricole;
            }
            set
            {
                gestionematricole = value;
                this.OnPropertyChanged("GestioneMatricole");
            }
        }

        /// <summary>
        /// DisabilitaCampi resets this to false, and AggiornaRigo resets it after each search.
        /// </summary>
        public bool swRicerca
        {
            get
            {
                return swricerca;
            }
            set
            {
                swricerca = value;
                this.OnPropertyChanged("swRicerca");
            }
        }

        /// <summary>
        /// Checked with == false or == null, so only true stops the window from closing when the
        /// quantities match.
        /// </summary>
        public bool? swLottiChiusuraCarico
        {
            get
            {
                return swlottichiusuracarico;
            }
            set
            {
                swlottichiusuracarico = value;
                this.OnPropertyChanged("swLottiChiusuraCarico");
            }
        }

        /// <summary>
        /// Plain auto-property with no change notification. When true, a non-empty lot gets "-"
        /// plus the short document date appended on save.
        /// </summary>
        public bool? swLottoDataCarico { get; set; }

        /// <summary>
        /// Certificate of the current row. It is replaced by a new empty instance whenever a row is
        /// opened or created, and by the stored one on double-click.
        /// </summary>
        public Model.Documentiallegati DocumentoAllegato { get; set; }

        public ObservableCollection<Tabelle> ListaOrigineFAO
        {
            get
            {
                return listaoriginefao;
            }
            set
            {
                listaoriginefao = value;
                this.OnPropertyChanged("ListaOrigineFAO");
            }
        }

        public ObservableCollection<Tabelle> ListaModalitaPesca
        {
            get
            {
                return listamodalitapesca;
            }
            set
            {
                listamodalitapesca = value;
                this.OnPropertyChanged("ListaModalitaPesca");
            }
        }

        /// <summary>
        /// Raises change notification, but is read only when a new row is built.
        /// </summary>
        public int? Mesi
        {
            get
            {
                return mesi;
            }
            set
            {
                mesi = value;
                this.OnPropertyChanged("Mesi");
            }
        }


        #endregion

        #region COSTRUTTORI

        public WPFLottiScadenzeMatricoleCarico()
        {
            InitializeComponent();
            // The window is bridator own binding source; the XAML binds straight to these properties
            // and to MovimentoCorrente's fields.
            DataContext = this;
        }


        #endregion

        #region METODI

        /// <summary>
        /// Hides Window.ShowDialog and throws away its nullable bool result, so the call only
        /// blocks until the window closes.
        /// </summary>
        public new void ShowDialog()
        {
            base.ShowDialog();
        }

        #endregion

        #region GESTIONE EVENTI

        /// <summary>
        /// The lookup lists must be filled before the first row is shown so the combo boxes can
        /// show its origin and fishing method.
        /// </summary>
        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            ListaOrigineFAO = GestoreTabelle.GetTabelle(163);
            ListaModalitaPesca = GestoreTabelle.GetTabelle(164);
            DisabilitaCampi();
            AggiungiMovimento(false);
        }


        /// <summary>
        /// Turns off what the switches and the module check do not use: the edit box, its label and
        /// the list column with the matching header. The header strings must match the XAML
        /// exactly, or FirstOrDefault finds nothing.
        /// </summary>
        private void DisabilitaCampi()
        {
            var gridView = lstArticoli.View as GridView;
            if (!swGestioneScadenze)
            {
                txtDataScadenza.Visibility = Visibility.Hidden;
                lblDataScadenza.Visibility = Visibility.Hidden;
                var gridViewColumn = gridView.Columns.FirstOrDefault(x => x.Header.ToString() == "Data Scadenza");
                gridView.Columns.Remove(gridViewColumn);
            }

            if (!swGestioneMatricole)
            {
                txtMatricola.Visibility = Visibility.Hidden;
                lblMatricola.Visibility = Visibility.Hidden;
                var gridViewColumn = gridView.Columns.FirstOrDefault(x => x.Header.ToString() == "Matricola");
                gridView.Columns.Remove(gridViewColumn);
            }

            if (!swGestioneLotti)
            {
                txtLotto.Visibility = Visibility.Hidden;
                lblLotto.Visibility = Visibility.Hidden;
                var gridViewColumn = gridView.Columns.FirstOrDefault(x => x.Header.ToString() == "Lotto");
                gridView.Columns.Remove(gridViewColumn);
            }

            // Every window opens in save mode, whatever swRicerca held before.
            swRicerca = false;
            // A null result from the module check counts as not active, so both fishing fields and
            // their columns are hidden.
            if (!(Varie.controlloattivazionemodulo(84, DateTime.Today) ?? false))
            {
                cmbOrigine.Visibility = Visibility.Hidden;
                lblOrigine.Visibility = Visibility.Hidden;
                var gridViewColumn = gridView.Columns.FirstOrDefault(x => x.Header.ToString() == "Origine FAO");
                gridView.Columns.Remove(gridViewColumn);
                cmbModalita.Visibility = Visibility.Hidden;
                lblModalita.Visibility = Visibility.Hidden;
                gridViewColumn = gridView.Columns.FirstOrDefault(x => x.Header.ToString() == "Modalità Pesca");
                gridView.Columns.Remove(gridViewColumn);
            }
        }

        /// <summary>
        /// Leaving asks for confirmation only when the rows do not add up. For example, expected 10
        /// and rows 4 + 4 gives 8, and the question defaults to No, which keeps the window open.
        /// </summary>
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            decimal movimenti = ListaMovimenti.Sum(x => x.Quantita);
            bool swclose = true;
            if (movimenti != Quantita)
            {
                swclose = false;
                if (MessageBox.Show("Quantità diversa dalla quantità imputata",
                    InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes)
                    swclose = true;
            }

            if (swclose) Close();
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            AggiungiMovimento(true);
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            AggiornaRigo();
        }

        /// <summary>
        /// Shared end point of the update button, Enter or Tab past the serial number, leaving the
        /// quantity box, and Tab past the fishing method combo.
        /// </summary>
        private void AggiornaRigo()
        {
            // In save mode a successful save either closes the window or starts a new row with the
            // remaining quantity.
            if (!swRicerca)
            {
                bool? aggiorna = AggiornaMovimento();
                if (aggiorna ?? false)
                {
                    decimal totalequantita = 0;
                    totalequantita = ListaMovimenti.Sum(x => x.Quantita);
                    // For example, expected 10 with rows 6 and 4 closes the window unless
                    // swLottiChiusuraCarico is true. With only 6 saved, a new row proposing 4 is
                    // opened.
                    if (totalequantita == Quantita && (swLottiChiusuraCarico == false || swLottiChiusuraCarico == null))
                        Close();
                    else
                        AggiungiMovimento(true);
                }
            }
            else
            {
                // The values typed in the current row become the search key. They are read before
                // MovimentoCorrente is replaced by the match.
                var datascadenzaricerca = MovimentoCorrente.DataScadenza;
                var lottoricerca = MovimentoCorrente.Lotto;
                var matricolaricerca = MovimentoCorrente.Matricola;
                // A null field matches any row, so a search with only a lot finds the first row
                // with that lot whatever its expiry or serial number. With no match
                // MovimentoCorrente becomes null and IndexOf gives -1.
                MovimentoCorrente = ListaMovimenti.Where(dati => ((datascadenzaricerca == null || dati.DataScadenza == datascadenzaricerca)
                    && (lottoricerca == null || dati.Lotto == lottoricerca)
                    && (matricolaricerca == null || dati.Matricola == matricolaricerca))).FirstOrDefault();
                swRicerca = false;
                // Focus moves to the fields only when a row was found.
                lstArticoli.SelectItem(ListaMovimenti.IndexOf(MovimentoCorrente));
                if (MovimentoCorrente != null)
                    GetFocus();
            }
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            CancellaMovimento();
        }

        /// <summary>
        /// txtFocusMatricola is a focus target that is enabled only while the serial number box has
        /// focus, so Tab out of the serial number lands on it.
        /// </summary>
        private void txtMatricola_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            txtFocusMatricola.IsEnabled = true;
        }

        /// <summary>
        /// Reaching the hidden target acts like pressing Enter in the serial number box.
        /// </summary>
        private void txtFocusMatricola_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            DopoMatricola();
        }

        private void txtMatricola_KeyUp(object sender, KeyEventArgs e)
        {
            if (e.Key == Key.Enter)
            {
                DopoMatricola();
            }
        }

        /// <summary>
        /// The target is disabled again first so it cannot be reached by Tab from other fields.
        /// With neither expiry nor lot managed, the serial number is the last input and the row is
        /// saved straight away.
        /// </summary>
        private void DopoMatricola()
        {
            txtFocusMatricola.IsEnabled = false;
            // Otherwise the quantity box is next, and leaving it continues the flow.
            if (!swGestioneScadenze && !swGestioneLotti)
                AggiornaRigo();
            else
                txtQuantita.Focus();
        }

        /// <summary>
        /// With the fishing module active the row continues into the origin and fishing method
        /// combos, and saving happens after the method. Otherwise leaving the quantity saves the
        /// row.
        /// </summary>
        private void txtQuantita_LostFocus(object sender, RoutedEventArgs e)
        {
            if (Varie.controlloattivazionemodulo(84, DateTime.Today) ?? false)
                cmbOrigine.Focus();
            else AggiornaRigo();
        }

        /// <summary>
        /// Same focus-target pattern as the serial number: txtModalita is enabled only while the
        /// fishing method combo has focus, so Tab from it saves the row.
        /// </summary>
        private void cmbModalita_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            txtModalita.IsEnabled = true;
        }

        private void txtModalita_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            txtModalita.IsEnabled = false;
            AggiornaRigo();
        }
        #endregion

        #region METODI

        /// <summary>
        /// With swnuovo false and rows present, the first saved row is opened for editing.
        /// Otherwise a new unsaved row (Id 0) is prepared.
        /// </summary>
        private void AggiungiMovimento(bool swnuovo)
        {
            // The first Window_Loaded call and the one after a deletion pass false, so existing
            // rows are shown before a blank one is offered.
            if (ListaMovimenti != null && ListaMovimenti.Count() != 0 && !swnuovo)
            {
                MovimentoCorrente = ListaMovimenti.First();
            }
            else
            {
                // The new row is linked to the stock document through IdMovimentiMagazzinoArticoli
                // and is not in ListaMovimenti until a save adds it.
                MovimentoCorrente = new Movimentazionearticoli();
                MovimentoCorrente.IdMovimentiMagazzinoArticoli = IdMovimentoMagazzino;
                // For example, six months of Mesi proposes an expiry six months after the document
                // date.
                if (swGestioneScadenze && !Mesi.IsNullOrZero())
                    MovimentoCorrente.DataScadenza = DataDocumento.AddMonths(Mesi.Value);
                decimal? totalequantita;
                totalequantita = ListaMovimenti.Sum(x => x.Quantita);
                // Proposes what is still missing. Expected 10 with rows summing 7 gives 3, and
                // rows summing 12 give -2, which the next check raises to 0.
                MovimentoCorrente.Quantita = Quantita - totalequantita ?? 0;
                if (MovimentoCorrente.Quantita <= 0)
                    MovimentoCorrente.Quantita = 0;
            }

            // This also applies to an existing row opened from the list, whose quantity is
            // overwritten with 1.
            if (GestioneMatricole == "S")
            {
                MovimentoCorrente.Quantita = 1;
                txtQuantita.IsEnabled = false;
            }
            // Each opened or new row starts with an empty certificate, so one added earlier is not
            // carried over.
            DocumentoAllegato = new Documentiallegati();
            GetFocus();
        }

        /// <summary>
        /// Saves the current row and returns true when it was written. False means a check failed
        /// or the excess quantity was not confirmed. Focus is moved to the field to correct in each
        /// failure case.
        /// </summary>
        private bool? AggiornaMovimento()
        {
            bool? swtt;
            // Contains stops the suffix being added twice when an already saved row is saved
            // again. For example lot A1 becomes A1- followed by the document date, and saving it
            // again leaves it unchanged.
            if (!string.IsNullOrEmpty(MovimentoCorrente.Lotto) && (swLottoDataCarico ?? false))
            {
                var combinazione = "-" + DataDocumento.ToShortDateString();
                if (!MovimentoCorrente.Lotto.Contains(combinazione))
                    MovimentoCorrente.Lotto += combinazione;
            }
            // At least one of expiry, lot or serial number must be present. The expiry counts as
            // missing when IsNullOrZero reports so.
            if (MovimentoCorrente.DataScadenza.IsNullOrZero() && string.IsNullOrEmpty(MovimentoCorrente.Lotto) && string.IsNullOrEmpty(MovimentoCorrente.Matricola))
            {
                MessageBox.Show("Imputare almeno un dato", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                GetFocus();
                return false;
            }
            // A zero quantity is rejected here. Negative values are not caught by this check.
            if (MovimentoCorrente.Quantita == 0)
            {
                MessageBox.Show("Imputare la quantita", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                txtQuantita.Focus();
                return false;
            }
            // A repeat is a row with the same five values (expiry, lot, serial number, origin,
            // fishing method) but a different Id, so saving a row again does not match itself.
            if (ListaMovimenti.Where(x => x.DataScadenza == MovimentoCorrente.DataScadenza && x.Lotto == MovimentoCorrente.Lotto
            && x.Matricola == MovimentoCorrente.Matricola && x.CodiceOriginePesca == MovimentoCorrente.CodiceOriginePesca
            && x.CodiceModalitaPesca == MovimentoCorrente.CodiceModalitaPesca && x.Id != MovimentoCorrente.Id).Count() != 0)
            {
                MessageBox.Show("Imputazione già inserita", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                GetFocus();
                return false;
            }
            swtt = true;
            // The current Id is passed so the stored row can be excluded. A true result shows one
            // message and null shows another.
            swtt = Lotti.CtrLottoMatricola(IdArticolo, IdDeposito, MovimentoCorrente.Id, MovimentoCorrente.Lotto, MovimentoCorrente.Matricola, DataDocumento);
            if (swtt == true)
            {
                MessageBox.Show("Lotto/Matricola già inserita", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                swtt = true;
            }

            if (swtt == null)
            {
                MessageBox.Show("Lotto/Matricola già inserita in altra data", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                swtt = true;
            }

            swtt = true;
            decimal totalequantita = ListaMovimenti.Sum(x => x.Quantita);
            // A new row (Id 0) is not in the list yet, so bridator quantity is added here. A saved row
            // is already in the sum. For example, expected 10, list 6, new 5 gives 11, which
            // triggers the confirmation.
            if (MovimentoCorrente.Id == 0) totalequantita += MovimentoCorrente.Quantita;
            // When the excess is confirmed with Yes, the row is saved anyway.
            if (totalequantita > Quantita)
            {
                swtt = false;
                if (MessageBox.Show("Quantità superiore alla quantità imputata",
                    InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes)
                    swtt = true;
            }

            // The row is added to the list before it is written, so its later changes show in the
            // list. Only a new row is added, because a saved row is already in it.
            if (swtt ?? false)
            {
                if (MovimentoCorrente.Id == 0) ListaMovimenti.Add(MovimentoCorrente);
                MovimentiMagazzino.AggiornaMovimento(MovimentoCorrente);
                lstArticoli.SelectItem(ListaMovimenti.IndexOf(MovimentoCorrente));
                // The certificate is stored only after the row is saved. It takes the row's Id at
                // that point, because a certificate chosen on a new row was tagged with Id 0.
                if (!string.IsNullOrEmpty(DocumentoAllegato.FileAllegato))
                {
                    DocumentoAllegato.IdProvenienza = MovimentoCorrente.Id;
                    MovimentiMagazzino.AggiornaAllegato(DocumentoAllegato);
                }
            }
            else
                txtQuantita.Focus();
            return swtt ?? false;
        }

        /// <summary>
        /// Rows with Id 0 were never saved, so there is nothing to delete.
        /// </summary>
        private void CancellaMovimento()
        {
            if (MovimentoCorrente.Id == 0) return;
            if (MessageBox.Show("Confermi la cancellazione ?",
                InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes)
            {
                ListaMovimenti.Remove(MovimentoCorrente);
                MovimentiMagazzino.CancellaMovimento(MovimentoCorrente);
                // The certificate is deleted by the IdProvenienza of DocumentoAllegato, which for
                // a row opened by double-click is the one read from storage.
                MovimentiMagazzino.CancellaAllegato("MOCA", DocumentoAllegato.IdProvenienza);
                btnCertificazione.BorderBrush = Brushes.Black;
                btnCertificazione.BorderThickness = new Thickness(1, 1, 1, 1);
                // After deletion the first remaining row is opened, or a new one when none is
                // left.
                AggiungiMovimento(false);
            }
        }
        #endregion

        /// <summary>
        /// Opens the clicked row for editing and loads its stored certificate. The certificate
        /// button is reset to a black border first, so a row without a certificate does not keep
        /// the red border of the previous one.
        /// </summary>
        private void lstArticoli_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (lstArticoli.SelectedItem == null) return;
            MovimentoCorrente = lstArticoli.SelectedItem as Model.Movimentazionearticoli;
            DocumentoAllegato = MovimentiMagazzino.LeggiAllegato(MovimentoCorrente.Id, "MOCA");

            btnCertificazione.BorderBrush = Brushes.Black;
            btnCertificazione.BorderThickness = new Thickness(1, 1, 1, 1);
            // An Id other than 0 means a stored certificate exists, shown by a thicker red border.
            if (DocumentoAllegato.Id != 0)
            {
                btnCertificazione.BorderBrush = Brushes.Red;
                btnCertificazione.BorderThickness = new Thickness(2);
            }

            GetFocus();
        }

        /// <summary>
        /// Focuses the first managed field. With none of the three switches set, focus stays where
        /// it is.
        /// </summary>
        private void GetFocus()
        {
            if (swGestioneScadenze)
                txtDataScadenza.Focus();
            else if (swGestioneLotti)
                txtLotto.Focus();
            else if (swGestioneMatricole)
                txtMatricola.Focus();
        }

        /// <summary>
        /// Backs every notifying property above. Bindings set up in XAML against DataContext = this
        /// subscribe here.
        /// </summary>
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null) PropertyChanged(this,
                new PropertyChangedEventArgs(propertyName));
        }

        /// <summary>
        /// Only one certificate per row is allowed. The file is chosen from the PDF files of the
        /// shared folder on the server named in InfoGlobali.
        /// </summary>
        private void btnAggiungiCertificato_Click(object sender, RoutedEventArgs e)
        {
            // A certificate already attached to the current row, stored or just chosen, blocks a
            // second one.
            if (!string.IsNullOrEmpty(DocumentoAllegato.FileAllegato))
            {
                MessageBox.Show("Esiste già un certificato", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            // A cancelled choice returns null or an empty array, and nothing changes. Only the
            // first chosen file is used.
            string[] nomifile = Varie.SceltaFile(InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa, "PDF");
            if (nomifile == null || nomifile.Count() == 0) return;
            DocumentoAllegato.Provenienza = "MOCA";
            DocumentoAllegato.IdProvenienza = MovimentoCorrente.Id;
            // The whole file is kept in memory as Base64 text and is written to storage only when
            // the row is saved in AggiornaMovimento.
            Byte[] bytes = System.IO.File.ReadAllBytes(nomifile[0]);
            String file = Convert.ToBase64String(bytes);
            DocumentoAllegato.FileAllegato = file;
            // The stored name is the file name in upper case with "MOCA", spaces and hyphens
            // removed. This name is later used for the temporary copy.
            DocumentoAllegato.NomeFile = System.IO.Path.GetFileName(nomifile[0].Trim().ToUpper());
            DocumentoAllegato.NomeFile = DocumentoAllegato.NomeFile.Replace("MOCA", "");
            DocumentoAllegato.NomeFile = DocumentoAllegato.NomeFile.Replace(" ", "");
            DocumentoAllegato.NomeFile = DocumentoAllegato.NomeFile.Replace("-", "");
            btnCertificazione.BorderBrush = Brushes.Red;
            btnCertificazione.BorderThickness = new Thickness(2);
            VisualizzazioneDocumentoAllegato();
        }

        /// <summary>
        /// Shows the current certificate. Nothing happens when the row has none.
        /// </summary>
        private void btnCertificazione_Click(object sender, RoutedEventArgs e)
        {
            VisualizzazioneDocumentoAllegato();
        }

        /// <summary>
        /// Decodes the Base64 content into a file in the temp folder under NomeFile and hands the
        /// path to Varie.ProcessStart.
        /// </summary>
        private void VisualizzazioneDocumentoAllegato()
        {
            if (string.IsNullOrEmpty(DocumentoAllegato.FileAllegato)) return;
            var file = DocumentoAllegato.FileAllegato;
            Byte[] bytes = null;

            bytes = Convert.FromBase64String(file);
            var nomefile = System.IO.Path.GetTempPath() + "\\" + DocumentoAllegato.NomeFile;
            // FileMode.CreateNew throws if the file exists, so an earlier copy with the same name
            // is removed first.
            if (System.IO.File.Exists(nomefile)) System.IO.File.Delete(nomefile);
            var fs = new System.IO.FileStream(nomefile, System.IO.FileMode.CreateNew);
            var bw = new System.IO.BinaryWriter(fs);
            bw.Write(bytes, 0, bytes.Length);
            bw.Close();
            Varie.ProcessStart(nomefile);
        }


        /// <summary>
        /// Removes the stored certificate only when it was loaded from storage (Id not 0). A chosen
        /// but unsaved one is simply dropped, and the border goes back to black.
        /// </summary>
        private void btnCancellaCertificato_Click(object sender, RoutedEventArgs e)
        {
            if (DocumentoAllegato.Id != 0) MovimentiMagazzino.CancellaAllegato("MOCA", DocumentoAllegato.IdProvenienza);
            DocumentoAllegato = new Documentiallegati();
            btnCertificazione.BorderBrush = Brushes.Black;
            btnCertificazione.BorderThickness = new Thickness(1, 1, 1, 1);
        }
    }
}
