/*
 * Implements a dialog for searching warehouse articles. It returns either one chosen article
 * through ShowDialog or a list built up in multi-selection mode through ShowDialogMultiplo.
 * Window_Loaded reads the magazzino flags, fills the producer, saved-selection and search-type
 * lists, sizes the window and runs the first search. After that, each change of text, search type
 * or other filter event runs LetturaArticoli again. When a deposit is set, a button computes stock
 * levels for the listed articles into a hidden column. Multi-selection lists can be saved as
 * parameter records holding dash-joined article ids, then reloaded or deleted.
 */
using Controlli;
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using System;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using LibreriaMagazzino.VVModel;
using Microsoft.EntityFrameworkCore;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data.Common;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;

namespace LibreriaMagazzino
{
    public partial class WPFRicercaArticoliMagazzino : Window, System.ComponentModel.INotifyPropertyChanged
    {
        #region Property------------------------------------------------------
        private LibreriaMagazzinoVVM model;

        private string filtroarticolo;
        /// <summary>
        /// Search text passed to ArticoliProvider.LeggiArticoli; when it is empty, a search runs
        /// only if swVuotoTutti is true or a producer filter is set.
        /// </summary>
        public string FiltroArticolo { get { return filtroarticolo; } set { filtroarticolo = value; OnPropertyChanged("FiltroArticolo"); } }

        private Tabelle tipoRicercaAnagrafica;
        public Tabelle TipoRicercaAnagrafica { get { return tipoRicercaAnagrafica; } set { tipoRicercaAnagrafica = value; OnPropertyChanged("TipoRicercaAnagrafica"); } }

        private ArticoliRicerca articolocorrente;
        public ArticoliRicerca ArticoloCorrente { get { return articolocorrente; } set { articolocorrente = value; OnPropertyChanged("ArticoloCorrente"); } }
        private ObservableCollection<ArticoliRicerca> listaarticoli;
        public ObservableCollection<ArticoliRicerca> ListaArticoli { get { return listaarticoli; } set { listaarticoli = value; OnPropertyChanged("ListaArticoli"); } }
        public ObservableCollection<Tabelle> ListaTipiRicerca { get; set; }
        private ObservableCollection<Produttori> listaproduttori;
        public ObservableCollection<Produttori> ListaProduttori { get { return listaproduttori; } set { listaproduttori = value; OnPropertyChanged("ListaProduttori"); } }

        private ObservableCollection<Tabellaparametri> listaselezioni;
        public ObservableCollection<Tabellaparametri> ListaSelezioni
        {
            get { return listaselezioni; }
            set
            {
                listaselezioni = value;
                OnPropertyChanged("ListaSelezioni");
            }
        }

        /// <summary>
        /// Starting search text, copied into FiltroArticolo on load so the window opens already
        /// filtered; it is not assigned anywhere in this class.
        /// </summary>
        public string CodiceArticolo { get; set; }

        private Produttori filtroProduttore;
        public Produttori FiltroProduttore { get { return filtroProduttore; } set { filtroProduttore = value; OnPropertyChanged("FiltroProduttore"); } }

        private bool? swricercaavanzataarticoli;

        /// <summary>
        /// Loaded by LeggiDGM from the dgmagazzino row and passed to the search together with
        /// swBloccoArticoliFineUtilizzo; both stay null when the row or value is missing.
        /// </summary>
        public bool? swRicercaAvanzataArticoli { get => swricercaavanzataarticoli; set { swricercaavanzataarticoli = value; OnPropertyChanged("swRicercaAvanzataArticoli"); } }
        private bool? swbloccoarticolifineutilizzo;

        public bool? swBloccoArticoliFineUtilizzo { get => swbloccoarticolifineutilizzo; set { swbloccoarticolifineutilizzo = value; OnPropertyChanged("swBloccoArticoliFineUtilizzo"); } }

        /// <summary>
        /// When true, an empty search text with no producer still queries articles instead of
        /// clearing the list; Window_Loaded resets it to false.
        /// </summary>
        private bool swvuototutti = false;
        public bool swVuotoTutti { get { return swvuototutti; } set { swvuototutti = value; OnPropertyChanged("swVuotoTutti"); } }
        private int? iddeposito;
        /// <summary>
        /// Deposit used for stock levels; when null or zero, Window_Loaded hides and disables the
        /// stock button.
        /// </summary>
        public int? IdDeposito { get { return iddeposito; } set { iddeposito = value; OnPropertyChanged("IdDeposito"); } }
        private DateTime? datadocumento;
        /// <summary>
        /// Read by CalcoloGiacenze, which takes the year from it and uses it as both the start and
        /// end date of the stock calculation, along with Sezionale.
        /// </summary>
        public DateTime? DataDocumento { get { return datadocumento; } set { datadocumento = value; OnPropertyChanged("DataDocumento"); } }


        private short? sezionale;
        public short? Sezionale { get { return sezionale; } set { sezionale = value; OnPropertyChanged("Sezionale"); } }
        private System.Windows.Controls.GridViewColumn? colonnaesistenza;
        public System.Windows.Controls.GridViewColumn? ColonnaEsistenza { get { return colonnaesistenza; } set { colonnaesistenza = value; OnPropertyChanged("ColonnaEsistenza"); } }

        /// <summary>
        /// Passed to every article search along with the two magazzino flags.
        /// </summary>
        public DateTime DataOdierna { get; set; }

        private bool? swselezionemutipla;
        /// <summary>
        /// When true, double-clicking an article adds it to ListaArticoli instead of closing the
        /// dialog, and the window gains the side list or the separate selection button.
        /// </summary>
        public bool? swSelezioneMutipla { get => swselezionemutipla; set { swselezionemutipla = value; OnPropertyChanged("swSelezioneMutipla"); } }

        private Tabellaparametri tiporicercaselezione;
        public Tabellaparametri TipoRicercaSelezione { get => tiporicercaselezione; set { tiporicercaselezione = value; OnPropertyChanged("TipoRicercaSelezione"); } }
        #endregion


        public WPFRicercaArticoliMagazzino()
        {
            InitializeComponent();
            // Points bindings at the window's own properties, which is why each setter raises
            // PropertyChanged.
            DataContext = this;
        }

        #region Action
        /// <summary>
        /// Blocks until the window closes, then returns ArticoloCorrente, which Window_Loaded
        /// clears. It is therefore null unless OK or a double-click in single mode set it before
        /// closing.
        /// </summary>
        public Model.ArticoliRicerca? ShowDialog()
        {
            base.ShowDialog();
            return ArticoloCorrente;
        }

        /// <summary>
        /// Returns ListaArticoli however the window was closed, including through btnEsci.
        /// </summary>
        public ObservableCollection<Model.ArticoliRicerca>? ShowDialogMultiplo()
        {
            base.ShowDialog();
            return ListaArticoli;
        }

        /// <summary>
        /// Screen width compared with 1645 in Window_Loaded to decide whether the 640-wide side
        /// list of chosen articles fits.
        /// </summary>
        public double WidthScreen { get; set; }
        public double WidthMultiplo { get; set; }

        /// <summary>
        /// Inizializza la pagina, compila le liste dei produttori, delle selezioni e dei tipi di ricerca e legge gli articoli
        /// </summary>
        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            ArticoloCorrente = null;
            swVuotoTutti = false;
            FiltroProduttore = null;
            // Must run before the search at the end of this method, because LetturaArticoli passes
            // the two flags it loads.
            LeggiDGM();
            ListaProduttori = ArchiviProvider.GetProduttori();
            ListaSelezioni = TabellaParametri.LeggiSelezioni();
            TipoRicercaSelezione = new Tabellaparametri();
            bmpCancellaRigo.Source = Varie.CaricaImmagine("cancella.ico");

            ListaTipiRicerca = new ObservableCollection<Tabelle>();
            ListaTipiRicerca.Add(new Tabelle { Codice = "C", Descrizione = "Codice", Id = 0 });
            ListaTipiRicerca.Add(new Tabelle { Codice = "D", Descrizione = "Descrizione", Id = 0 });
            cmbFiltro.ItemsSource = ListaTipiRicerca;
            //Attiva visualizzazione calcolo giacenze
            btnGiacenze.Visibility = Visibility.Hidden;
            btnGiacenze.IsEnabled = false;
            if (IdDeposito.IsNullOrZero() == false)
            {
                btnGiacenze.Visibility = Visibility.Visible;
                btnGiacenze.IsEnabled = true;
            }
            System.Windows.Controls.GridView gv = (System.Windows.Controls.GridView)lstArticoli.View;
            ColonnaEsistenza = new System.Windows.Controls.GridViewColumn();
            // Looks the column up by bridator header text "Esistenza", so renaming that header in the
            // XAML makes this null and the next line throws. The column is hidden at width 0 until
            // stock levels are computed.
            ColonnaEsistenza = gv.Columns.FirstOrDefault(x => x.Header != null && x.Header.ToString() == "Esistenza");
            ColonnaEsistenza.Width = 0;

            WidthMultiplo = 0;
            // For example, WidthScreen 1920 in multi mode gives WidthMultiplo 640, a window width
            // of 1565 and a visible side list. WidthScreen 1366 gives 0, width 925, a collapsed
            // side list and btnSelezione shown instead.
            if (swSelezioneMutipla == true && WidthScreen >= 1645) WidthMultiplo = 640;
            if (swSelezioneMutipla == true)
            {
                Width = 925 + WidthMultiplo;
                grdLista.Width = new GridLength(WidthMultiplo);
            }
            else
            {
                Width = 925;
                grdLista.Width = new GridLength(0);
            }
            if (swSelezioneMutipla == true && WidthMultiplo == 0) btnSelezione.Visibility = Visibility.Visible; else btnSelezione.Visibility = Visibility.Hidden;



            WindowStartupLocation = WindowStartupLocation.CenterScreen;
            // Default search type is "D" (Descrizione). LetturaArticoli reads
            // TipoRicercaAnagrafica.Codice, so this must be set before the search below.
            TipoRicercaAnagrafica = ListaTipiRicerca[1];
            FiltroArticolo = CodiceArticolo;
            lstArticoli.Focus();

            // Runs the first search; with no starting code and no producer, this just clears the
            // list.
            LetturaArticoli();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Close();
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            // Nothing happens when no row is selected and the multi list is empty. In multi mode,
            // ArticoloCorrente is left untouched and the caller reads ListaArticoli instead.
            if (lstArticoli.SelectedItem == null && (ListaArticoli == null || ListaArticoli.Count() == 0)) return;
            if (swSelezioneMutipla != true) ArticoloCorrente = lstArticoli.SelectedItem as ArticoliRicerca;
            DialogResult = true;
            Close();
        }

        private void lstArticoli_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (lstArticoli.SelectedItem == null) return;
            if (swSelezioneMutipla == true)
            {
                ArticoliRicerca? ar = lstArticoli.SelectedItem as ArticoliRicerca;
                if (ar == null) return;
                // An article is added only if no entry with the same Id is already present, so
                // double-clicking twice does not duplicate it.
                if (ListaArticoli.FirstOrDefault(x => x.Id == ar.Id) == null) ListaArticoli.Add(ar);
            }
            else
            {
                ArticoloCorrente = lstArticoli.SelectedItem as ArticoliRicerca;
                DialogResult = true;
                Close();
            }
        }

        private void lstArticoliScelti_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (lstArticoliScelti.SelectedItem == null) return;
            ArticoliRicerca? ar = lstArticoliScelti.SelectedItem as ArticoliRicerca;
            if (ar == null) return;
            // Removes the selected instance itself, which is the object held in ListaArticoli.
            ListaArticoli.Remove(ar);
        }


        private void btnSvuota_Click(object sender, RoutedEventArgs e)
        {
            if (MessageBox.Show("Confermi la canncellazione della selezione?", Libreria.InfoGlobali.TitoloMessaggio,
                    MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            // A new collection replaces the old one rather than clearing it, so the setter
            // notifies bindings of the swap.
            ListaArticoli = new ObservableCollection<ArticoliRicerca>();
        }

        private void txtArticolo_TextChanged(object sender, TextChangedEventArgs e)
        {
            LetturaArticoli();
        }

        private void cmbFiltro_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            LetturaArticoli();
        }

        /// <summary>
        /// This overload and the one below adapt routed and ElementoEventArgs events to the same
        /// parameterless search.
        /// </summary>
        private void LetturaArticoli(object sender, RoutedEventArgs e)
        {
            LetturaArticoli();
        }

        private void LetturaArticoli(object sender, ElementoEventArgs e)
        {
            LetturaArticoli();
        }

        /// <summary>
        /// Reads the two flags from the dgmagazzino row with Id 1 through a raw command on the EF
        /// context's connection. Both are reset to null first, so a missing row or DBNull column
        /// leaves them null.
        /// </summary>
        private void LeggiDGM()
        {
            swRicercaAvanzataArticoli = null;
            swBloccoArticoliFineUtilizzo = null;
            using (LibreriaDBContext _context = new LibreriaDBContext())
            {
                string strsql = "select swRicercaAvanzataArticoli, swBloccoArticoliFineUtilizzo from dgmagazzino where Id = 1 ";
                using (DbCommand cmd = _context.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = strsql;
                    _context.Database.OpenConnection();
                    using (DbDataReader dr = cmd.ExecuteReader())
                    {
                        // The return value of Read is ignored; HasRows decides whether the columns
                        // are read.
                        dr.Read();
                        if (dr.HasRows == true)
                        {
                            if (dr["swRicercaAvanzataArticoli"] != DBNull.Value) swRicercaAvanzataArticoli = (bool)dr["swRicercaAvanzataArticoli"];

                            if (dr["swBloccoArticoliFineUtilizzo"] != DBNull.Value) swBloccoArticoliFineUtilizzo = (bool)dr["swBloccoArticoliFineUtilizzo"];
                        }
                    }
                }
            }
        }
        private void LetturaArticoli()
        {
            // For example, empty text, swVuotoTutti false and no producer set clear the list
            // without querying.
            if (string.IsNullOrEmpty(FiltroArticolo) && swVuotoTutti == false && filtroProduttore == null)
            {
                lstArticoli.ItemsSource = null;
                return;
            }
            int? idp = null;
            if (filtroProduttore !=null) idp = this.FiltroProduttore.Id;
            // Each search fetches a new collection that becomes the list's source; CalcoloGiacenze
            // later works on whatever collection is current.
            ObservableCollection<ArticoliRicerca> elenco = ArticoliProvider.LeggiArticoli(FiltroArticolo, TipoRicercaAnagrafica.Codice, idp,
                                                                        swRicercaAvanzataArticoli, swBloccoArticoliFineUtilizzo, DataOdierna);
            lstArticoli.ItemsSource = elenco;
        }

        private void btnImmagine_Click(object sender, RoutedEventArgs e)
        {
            // The button's Tag carries the image value. The viewer opens only when it is a
            // non-empty string.
            System.Windows.Controls.Button b = sender as System.Windows.Controls.Button;
            if (b != null)
            {
                string? img = b.Tag as string;
                if (!string.IsNullOrEmpty(img))
                {
                    WPFArticoliImmagine wi = new WPFArticoliImmagine();
                    wi.Immagine = img;
                    wi.ShowDialog();
                }
            }
        }

        #endregion

        public event System.ComponentModel.PropertyChangedEventHandler? PropertyChanged;
        /// <summary>
        /// Raises PropertyChanged only when a handler is attached.
        /// </summary>
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
        }

        /// <summary>
        /// Builds one ArticoliGiacenze per listed article from its full record and a single
        /// DepositiGiacenze for IdDeposito. It computes stock for DataDocumento's year and
        /// Sezionale, writes each Esistenza back into the listed rows, then shows the stock column
        /// at width 80.
        /// </summary>
        private void CalcoloGiacenze(object sender, RoutedEventArgs e)
        {
            ObservableCollection<ArticoliRicerca>? elenco = lstArticoli.ItemsSource as ObservableCollection<ArticoliRicerca>;
            if (elenco == null || elenco.Count() == 0) return;
            #region Calcoli Giacenze

            Dgmagazzino? dgm = ArchiviProvider.GetDgMagazzino();
            ObservableCollection<ArticoliGiacenze> listaarticoli = new ObservableCollection<ArticoliGiacenze>();
            ObservableCollection<DepositiGiacenze> listadepositi = new ObservableCollection<DepositiGiacenze>();
            ArticoliGiacenze ag = new ArticoliGiacenze();

            #region Lettura Articoli
            foreach (ArticoliRicerca ar in elenco)
            {
                Articoli a = ArchiviProvider.GetArticolo(ar.Id);
                ag = new ArticoliGiacenze();
                ag.Id = ar.Id;
                // Only non-null, non-zero capacity and prices are copied; other fields keep the
                // ArticoliGiacenze defaults.
                if (a.Capacita.IsNullOrZero() == false) ag.Capacita = a.Capacita;
                if (a.PrezzoVendita.IsNullOrZero() == false) ag.PrezzoVendita = (decimal)a.PrezzoVendita;
                if (a.PrezzoAcquisto.IsNullOrZero() == false) ag.PrezzoAcquisto = (decimal)a.PrezzoAcquisto;
                listaarticoli.Add(ag);
            }
            #endregion
            DepositiGiacenze dg = new DepositiGiacenze();
            dg.Id = IdDeposito.Value;
            listadepositi.Add(dg);

            ObservableCollection<GiacenzeCalcolo> giacenze_ = Giacenze.CalcoloGiacenze(listaarticoli, listadepositi, DataDocumento.Value.Year,
                                                              Sezionale.Value,
                                                              DataDocumento.Value, DataDocumento.Value, dgm);
            foreach (GiacenzeCalcolo item in giacenze_)
            {
                // Results are matched back to the listed rows by article Id.
                ArticoliRicerca? a_ = elenco.FirstOrDefault(x => x.Id == item.IdArticolo);
                a_.ColoreEsistenzaBack = Brushes.Black;
                if (a_ != null) a_.Esistenza = item.Esistenza;
                if (a_.Esistenza < 0) a_.ColoreEsistenzaBack = Brushes.Red;

            }
            #endregion
            // Clearing and reassigning the source makes the list view rebuild its rows, so the new
            // Esistenza values and colours appear.
            lstArticoli.ItemsSource = null;
            lstArticoli.ItemsSource = elenco;
            ColonnaEsistenza.Width = 80;

            if (swSelezioneMutipla == true)
            {
                // 1005 is the base 925 plus the 80-wide stock column; in multi mode the side list
                // width is added on top.
                Width = 1005 + WidthMultiplo;
                grdLista.Width = new GridLength(WidthMultiplo);
            }
            else
                Width = 1005;
            WindowStartupLocation = WindowStartupLocation.CenterScreen;
        }

        /// <summary>
        /// Saves ListaArticoli as a parameter record whose Valori joins article ids with "-". For
        /// example, ids 12, 7 and 40 become "12-7-40".
        /// </summary>
        private void btnSalva_Click(object sender, RoutedEventArgs e)
        {
            if (ListaArticoli.Count == 0) return;
            Tabellaparametri tb = new Tabellaparametri();
            // With no saved selection chosen, a new one of type "SELART" is created under the code
            // the user types. Otherwise the chosen record is rewritten, and bridator article list is
            // rebuilt from scratch.
            if (TipoRicercaSelezione == null || TipoRicercaSelezione.Id == 0)
            {
                InputBox ib = new InputBox("Codice selezione", TipoTexbox.Testo, 20);
                ib.ShowDialog();
                // An empty code from the input box cancels the save.
                if (string.IsNullOrEmpty(ib.Valore.ToString())) return;
                tb.TipoTabella = "SELART";
                tb.Codice = ib.Valore.ToString();
            }
            else
            {
                TipoRicercaSelezione.CopiaProprieta(tb);
                tb.Valori = string.Empty;
            }
            foreach (ArticoliRicerca a in ListaArticoli)
            {
                if (string.IsNullOrEmpty(tb.Valori) == false) tb.Valori += "-";
                tb.Valori += a.Id.ToString();
            }
            TabellaParametri.AggiornaTabellaParametri(tb);
            ListaSelezioni = TabellaParametri.LeggiSelezioni();
            // Reloads the saved selections and reselects the record by its code, so a later save
            // rewrites it instead of asking for a new code.
            TipoRicercaSelezione = ListaSelezioni.First(x => x.Codice == tb.Codice);
        }

        /// <summary>
        /// Rebuilds ListaArticoli from the chosen record by splitting Valori on "-". Each id's full
        /// article is loaded and its properties are copied into an ArticoliRicerca, so "12-7-40"
        /// yields three entries in that order. A placeholder with Id 0 gives an empty list.
        /// </summary>
        private void cmbSelezioni_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            if (TipoRicercaSelezione == null || TipoRicercaSelezione.Id == 0)
            {
                ListaArticoli = new ObservableCollection<ArticoliRicerca>();
                return;
            }
            string[] ids = TipoRicercaSelezione.Valori.Split("-");
            ListaArticoli = new ObservableCollection<ArticoliRicerca>();
            foreach (string id in ids)
            {
                int id_ = Convert.ToInt32(id);
                Articoli a = ArchiviProvider.GetArticolo(id_);
                ArticoliRicerca ar_ = new ArticoliRicerca();
                a.CopiaProprieta(ar_);
                ListaArticoli.Add(ar_);
            }

        }

        private void btnCancellaSelezione_Click(object sender, RoutedEventArgs e)
        {
            // A placeholder with Id 0 is a selection that was never saved, so there is nothing to
            // delete.
            if (TipoRicercaSelezione.Id == 0) return;
            if (MessageBox.Show("Confermi la canncellazione della selezione salvata?", Libreria.InfoGlobali.TitoloMessaggio,
                    MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            TabellaParametri.CancellaTabellaParametri(TipoRicercaSelezione);
            // After deletion, a fresh placeholder is selected and the selections and chosen
            // articles are reloaded or emptied.
            TipoRicercaSelezione = new Tabellaparametri();
            ListaSelezioni = TabellaParametri.LeggiSelezioni();
            ListaArticoli = new ObservableCollection<ArticoliRicerca>();
        }

        /// <summary>
        /// Reached only in multi mode on narrow screens, where Window_Loaded shows this button in
        /// place of the side list.
        /// </summary>
        private void btnSelezione_Click(object sender, RoutedEventArgs e)
        {
            WPFRicercaArticoliMagazzinoSelezione wdm = new WPFRicercaArticoliMagazzinoSelezione();
            wdm.ListaArticoli = ListaArticoli;
            // The separate window receives the current list and bridator return value replaces it.
            // Whatever it returns, even null, becomes ListaArticoli.
            ListaArticoli = wdm.ShowDialog();
        }

       
    }
}
