/*
 * A WPF user control lets the user pick a warehouse article by typing a code, scanning a barcode,
 * opening a search dialog or creating a new article. It keeps its state in a
 * ControlloRicercaArticoli object taken from the DataContext. Handlers read Cra, which only
 * AggiornaDataContext fills. On LostFocus the typed code is looked up by ID. If that fails,
 * RicercaArticolo beeps in barcode mode or opens a single or multiple selection dialog.
 * ImpostaArticolo then writes the code and description back to the text boxes and the DataContext.
 * ImpostaBarcode and AttivaTasti apply the mode and visibility settings to the buttons.
 */
using Controlli;
using Libreria;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;

namespace LibreriaMagazzino
{
    /// <summary>
    /// Logica di interazione per CtrRicercaArticolo.xaml
    /// </summary>
    public partial class CtrRicercaArticolo : UserControl, INotifyPropertyChanged
    {
        /// <summary>
        /// Article template filled with defaults by btnAggiungi_Click and handed to the new-article
        /// dialog; it stays set after the dialog closes.
        /// </summary>
        public Articoli ArticoloNuovo { get; set; }

        #region Property
        /// <summary>
        /// Read once in the constructor; when it is zero, ImpostaBarcode forces barcode mode off
        /// and hides the barcode button for the life of the control.
        /// </summary>
        public int NrBarCode { get; set; }
        /// <summary>
        /// Original border brush of the barcode button, restored when barcode mode is turned off
        /// after being shown in red.
        /// </summary>
        public Brush ColoreBarcode { get; set; }

        private ControlloRicercaArticoli cra;
        /// <summary>
        /// Raises PropertyChanged on every set so bindings that go through Cra refresh.
        /// </summary>
        public ControlloRicercaArticoli Cra
        {
            get { return cra; }
            set
            {
                cra = value;
                OnPropertyChanged("Cra");
            }
        }
        #endregion
        public event PropertyChangedEventHandler PropertyChanged;

        public CtrRicercaArticolo()
        {
            InitializeComponent();
            // Captured before any ImpostaBarcode call can change the border to red.
            ColoreBarcode = btnBarCode.BorderBrush;
            NrBarCode = ArticoliProvider.ContaBarCode();
            bmpBarcode.Source = Varie.CaricaImmagine("barcode.bmp");
            bmpMultiplo.Source = Varie.CaricaImmagine("seleziona.png");
            // If DataContext is still null here, Cra stays null and barcode setup is skipped;
            // calling AggiornaDataContext again once the DataContext is assigned repeats the
            // setup.
            AggiornaDataContext();
        }

        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        public void AggiornaDataContext()
        {
            // A null DataContext passes through the cast, but an object of another type throws
            // InvalidCastException.
            Cra = (ControlloRicercaArticoli)DataContext;
            if (Cra != null)
                ImpostaBarcode(Cra.swBarcode);
        }

        #region Eventi Controlli
        private void CodiceArticolo_LostFocus(object sender, RoutedEventArgs e)
        {
            if (!string.IsNullOrEmpty(txtCodiceArticolo.Text.ToString()))
            {
                Cra.CodiceArticolo = txtCodiceArticolo.Text.ToString();
                if (Cra.swBarcode)
                {
                    // Only the trimmed length is tested, so "123456789012" becomes "0123456789012"
                    // (13 characters), while other lengths are left unchanged.
                    if (Cra.CodiceArticolo.Trim().Length == 12)
                        Cra.CodiceArticolo = "0" + Cra.CodiceArticolo;
                    // Barcode mode searches with kind "B", otherwise kind "A", both restricted to
                    // the current client.
                    Cra.IdArticolo = ArticoliProvider.LeggiIdArticolo("B", Cra.CodiceArticolo, Cra.IdCliente);
                }
                else
                    Cra.IdArticolo = ArticoliProvider.LeggiIdArticolo("A", Cra.CodiceArticolo, Cra.IdCliente);

                // An unresolved code falls back to the search path, which may fill IdArticolo;
                // ImpostaArticolo runs in both cases to show the outcome.
                if (Cra.IdArticolo.IsNullOrZero())
                    RicercaArticolo();

                ImpostaArticolo();
            }
            else
            {
                txtDescrizioneArticolo.Text = String.Empty;
                Cra.IdArticolo = null;
            }
        }

        /// <summary>
        /// With a valid ID it reloads the stored code, so a barcode is replaced by the article
        /// code. Outside barcode mode, when more than one article shares that code, CercaProduttore
        /// chooses among them using the previous article ID. Without an ID it clears the code and
        /// refocuses the input.
        /// </summary>
        private void ImpostaArticolo()
        {
            if (!Cra.IdArticolo.IsNullOrZero())
            {
                Cra.CodiceArticolo = ArchiviProvider.GetArticolo(Cra.IdArticolo.Value).Codice;

                if (!Cra.swBarcode)
                    if (ArticoliProvider.ContaArticoli(Cra.CodiceArticolo) > 1)
                        Cra.IdArticolo = VarieMagazzino.CercaProduttore(Cra.IdArticolo, Cra.IdArticoloPrecedente);

                txtCodiceArticolo.Text = Cra.CodiceArticolo;
                txtDescrizioneArticolo.Text = ArchiviProvider.DescrizioneArticoloRicerca(Cra.IdArticolo.Value);
                ((ControlloRicercaArticoli)DataContext).IdArticolo = Cra.IdArticolo;
                ((ControlloRicercaArticoli)DataContext).CodiceArticolo = Cra.CodiceArticolo;
            }
            else
            {
                txtCodiceArticolo.Text = string.Empty;
                // A non-empty list means a multiple selection is in place, so its "Selezione
                // multipla" description is kept.
                if (Cra.ListaArticoli.Count() == 0)
                    txtDescrizioneArticolo.Text = String.Empty;

                txtCodiceArticolo.Focus();
            }
        }

        private void RicercaArticolo()
        {
            if (Cra.swBarcode)
            {
                Assembly assembly = Assembly.GetExecutingAssembly();
                // Plays the embedded error sound; SoundPlayer.Play is asynchronous, so the fields
                // are cleared and refocused without waiting for it.
                Stream stream = assembly.GetManifestResourceStream("LibreriaMagazzino.Audio.Errore.wav");
                System.Media.SoundPlayer player = new System.Media.SoundPlayer(stream);
                player.Play();

                txtCodiceArticolo.Text = string.Empty;
                txtDescrizioneArticolo.Text = String.Empty;
                txtCodiceArticolo.Focus();
            }
            else
            {
                WPFRicercaArticoliMagazzino wrc = new WPFRicercaArticoliMagazzino();
                wrc.swSelezioneMutipla = Cra.swSelezioneMutipla;
                wrc.WidthScreen = Cra.WidthScreen;
                // The deposit, date and sezionale filters are passed to the dialog only when a
                // deposit is set.
                if (Cra.IdDeposito != null)
                {
                    wrc.IdDeposito = Cra.IdDeposito;
                    wrc.DataDocumento = Cra.DataOdierna;
                    wrc.Sezionale = Cra.Sezionale;
                }

                // A null flag counts as single selection.
                if (Cra.swSelezioneMutipla == null ||
                    Cra.swSelezioneMutipla == false)
                {
                    wrc.CodiceArticolo = Cra.CodiceArticolo;
                    // Requires DataOdierna to have a value, since .Value on an empty nullable
                    // throws.
                    wrc.DataOdierna = Cra.DataOdierna.Value;
                    // The returned article, if any, sets ID and code; ImpostaArticolo called
                    // afterwards shows it.
                    var art = wrc.ShowDialog();
                    if (art != null)
                    {
                        Cra.IdArticolo = art.Id;
                        Cra.CodiceArticolo = art.Codice;                        
                    }
                }
                else
                {
                    wrc.CodiceArticolo = Cra.CodiceArticolo;
                    wrc.DataOdierna = Cra.DataOdierna.Value;
                    wrc.ListaArticoli = Cra.ListaArticoli;
                    var lista = wrc.ShowDialogMultiplo();
                    if (lista != null)
                    {
                        // The selection is copied into a new collection. ID and code are cleared
                        // because the result is a list rather than one article.
                        Cra.ListaArticoli = new ObservableCollection<ArticoliRicerca>(lista);
                        Cra.IdArticolo = null;
                        Cra.CodiceArticolo = String.Empty;
                        txtCodiceArticolo.Text = string.Empty;
                        txtDescrizioneArticolo.Text = String.Format("Selezione multipla");
                    }                        
                    else
                        Cra.ListaArticoli = new ObservableCollection<ArticoliRicerca>();
                }
            }            
        }
        #endregion

        /// <summary>
        /// Keys are ignored in barcode mode; F3 is read from the current keyboard state through
        /// Keyboard.IsKeyDown rather than from e.Key.
        /// </summary>
        private void txtCodiceArticolo_KeyDown(object sender, KeyEventArgs e)
        {
            if (Cra.swBarcode)
                return;

            if (Keyboard.IsKeyDown(Key.F3))
            {
                RicercaArticolo();
                ImpostaArticolo();
            }
        }

        /// <summary>
        /// Toggles the mode; ImpostaBarcode may still force it back off.
        /// </summary>
        private void btnBarCode_Click(object sender, RoutedEventArgs e)
        {
            ImpostaBarcode(!Cra.swBarcode);
        }

        private void ImpostaBarcode(bool swCodeBar)
        {
            // The requested mode is stored first and then overridden: barcode mode is forced off
            // and bridator button hidden when no barcodes exist or the button is configured hidden.
            Cra.swBarcode = swCodeBar;
            if (NrBarCode == 0 || Cra.VisibilitaBarCode == Visibility.Hidden)
            {
                Cra.swBarcode = false;
                Cra.VisibilitaBarCode = Visibility.Hidden;
            }

            if (Cra.swBarcode)
                btnBarCode.BorderBrush = System.Windows.Media.Brushes.Red;
            else
                btnBarCode.BorderBrush = ColoreBarcode;

            AttivaTasti();
            txtCodiceArticolo.Focus();
        }

        /// <summary>
        /// Hidden elements also get width 0, because Visibility.Hidden alone still reserves their
        /// layout space. The rest repeats the ImpostaArticolo display logic, but clears both fields
        /// whenever there is no ID, regardless of ListaArticoli, and sets no focus.
        /// </summary>
        private void AttivaTasti()
        {
            // Configured width is applied first and then overridden to 0 if the description is
            // hidden.
            txtDescrizioneArticolo.Width = Cra.LunghezzaDescrizione;
            if (Cra.VisibilitaDescrizione == Visibility.Hidden)
            {
                txtDescrizioneArticolo.Visibility = Visibility.Hidden;
                txtDescrizioneArticolo.Width = 0;
            }

            if (Cra.VisibilitaBarCode == Visibility.Hidden)
            {
                btnBarCode.Visibility = Visibility.Hidden;
                btnBarCode.Width = 0;
            }

            if (Cra.VisibilitaAggiungi == Visibility.Hidden)
            {
                btnAggiungi.Visibility = Visibility.Hidden;
                btnAggiungi.Width = 0;
            }

            if (Cra.VisibilitaMultipla == Visibility.Hidden)
            {
                btnMultiplo.Visibility = Visibility.Hidden;
                btnMultiplo.Width = 0;
            }

            if (string.IsNullOrEmpty(Cra.CodiceArticolo))
            {
                txtCodiceArticolo.Text = String.Empty;
                txtDescrizioneArticolo.Text = string.Empty;
            }                

            if (!Cra.IdArticolo.IsNullOrZero())
            {
                Cra.CodiceArticolo = ArchiviProvider.GetArticolo(Cra.IdArticolo.Value).Codice;

                if (!Cra.swBarcode)
                    if (ArticoliProvider.ContaArticoli(Cra.CodiceArticolo) > 1)
                        Cra.IdArticolo = VarieMagazzino.CercaProduttore(Cra.IdArticolo, Cra.IdArticoloPrecedente);

                txtCodiceArticolo.Text = Cra.CodiceArticolo;
                txtDescrizioneArticolo.Text = ArchiviProvider.DescrizioneArticoloRicerca(Cra.IdArticolo.Value);
                ((ControlloRicercaArticoli)DataContext).IdArticolo = Cra.IdArticolo;
                ((ControlloRicercaArticoli)DataContext).CodiceArticolo = Cra.CodiceArticolo;
            }
            else
            {
                txtCodiceArticolo.Text = string.Empty;
                txtDescrizioneArticolo.Text = string.Empty;
            }
        }

        private void btnAggiungi_Click(object sender, RoutedEventArgs e)
        {
            var uno = 1;
            var dg = ArchiviProvider.GetDgMagazzino();
            ArticoloNuovo = new Articoli();
            // When the article counter is active, FormazioneArticolo supplies the initial code,
            // and optionally a producer and a merchandise group.
            if (dg.swAttivazioneContatoreArticoli == true)
            {
                var fca = VarieMagazzino.FormazioneArticolo(dg);
                ArticoloNuovo.Codice = fca.Sigla;
                if (fca.IdProduttore != null)
                    ArticoloNuovo.IdProduttore = (short?)fca.IdProduttore.Value;

                if (fca.IdGruppoMerceologico != null)
                    ArticoloNuovo.IdGruppoMerce = fca.IdGruppoMerceologico;

            }
            // Uses the configured default code when present, otherwise the fixed value "22".
            if (dg.CodiceIvaArticoli != null)
                ArticoloNuovo.CodiceIva = dg.CodiceIvaArticoli;
            else
                ArticoloNuovo.CodiceIva = "22";

            ArticoloNuovo.IdUnitaMisura = ArchiviProvider.Umdefault();
            ArticoloNuovo.TipoCarico = "P";
            ArticoloNuovo.TipoScarico = "P";
            ArticoloNuovo.DataFineUtilizzo = null;
            ArticoloNuovo.ComposizioneColli = 1;
            ArticoloNuovo.CoefficienteColli = 1;
            ArticoloNuovo.TipoCarico = "P";
            ArticoloNuovo.TipoScarico = "P";
            ArticoloNuovo.swPrezziIvati = false;
            ArticoloNuovo.GestioneScadenze = null;
            ArticoloNuovo.GestioneMatricole = null;
            ArticoloNuovo.swLotti = false;
            ArticoloNuovo.TipoArticolo = "M";
            ArticoloNuovo.PezziPerConfezione = uno;
            ArticoloNuovo.CoefficienteVendita = uno;
            ArticoloNuovo.UtfswIGP = false;
            WPFNuovoArticolo wpf = new WPFNuovoArticolo();
            wpf.ItemArticoloNuovo = ArticoloNuovo;
            // The dialog returns the new article's ID. A null or zero result makes ImpostaArticolo
            // clear the fields instead of showing an article.
            Cra.IdArticolo = wpf.ShowDialog();
            ImpostaArticolo();
        }

        private void btnMultiplo_Click(object sender, RoutedEventArgs e)
        {
            // A null flag is treated as off, so the first click turns multiple selection on.
            if (Cra.swSelezioneMutipla == true)
                Cra.swSelezioneMutipla = false;
            else
                Cra.swSelezioneMutipla = true;

            txtCodiceArticolo.Focus();
        }
    }
}
