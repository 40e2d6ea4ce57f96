/*
 * A WPF dialog for filling in or confirming one booking entry (model.ItemCorrente) of a
 * TableauRisorseVVM shared with the caller through DataContext, so bound fields write straight
 * into it. The person is picked from a list that filters while the surname is typed, or from the
 * search window. Conferma checks the data, asks the model for availability and closes with
 * DialogResult true. Under one licence code it then prints a voucher. A second constructor opens
 * the window in check-in mode, which locks dates and times and skips the availability check.
 */
using System;
using System.Linq;
using System.Windows;
using System.Windows.Input;
using System.Windows.Controls;
using Model = TableauRisorse.Model;
using TableauRisorse.VVModel;
using Microsoft.Win32;
using System.IO;
using LibreriaModelStampe.Model;
using Modello = GestioneAnagrafica.Model;
using Libreria;

namespace TableauRisorse
{
    /// <summary>
    /// Logica di interazione per WPFTableauRisorseAggiungiCompleto.xaml
    /// </summary>
    public partial class WPFTableauRisorseAggiungiCompleto : Window
    {
        /// <summary>
        /// View model shared with the caller; the dialog changes its ItemCorrente in place rather
        /// than returning a copy.
        /// </summary>
        private TableauRisorseVVM model;
        /// <summary>
        /// Check-in mode flag; when true, Conferma does not call ControlloDisponibilita.
        /// </summary>
        private bool swcheckin = false;

        public WPFTableauRisorseAggiungiCompleto(TableauRisorseVVM model)
        {
            InitializeComponent();

            this.model = model;
            DataContext = model;

            // Appends the booking's CodicePDA to the title set in XAML.
            Title = Title + " " + model.ItemCorrente.CodicePDA;

            // The value field stays usable only when the entry has an IdServizi.
            if (!model.ItemCorrente.IdServizi.HasValue) txtValore.IsEnabled = false;

            // The guest button is shown only when TipoVisualizzazione is 2.
            if(model.TipoVisualizzazione == 2) btnOspite.Visibility = Visibility.Visible;
            else btnOspite.Visibility = Visibility.Collapsed;
        }

        /// <summary>
        /// Check-in variant: unlike the first constructor it leaves the title and the guest button
        /// as set in XAML.
        /// </summary>
        public WPFTableauRisorseAggiungiCompleto(TableauRisorseVVM model, Boolean swcheckin)
        {
            InitializeComponent();

            this.model = model;
            DataContext = model;

            if (!model.ItemCorrente.IdServizi.HasValue) txtValore.IsEnabled = false;

            if(swcheckin)
            {
                this.swcheckin = swcheckin;

                // Period fields are read-only in check-in mode, so dates and times keep the
                // booking's values.
                txtDallaData.IsEnabled = false;
                txtAllaData.IsEnabled = false;
                txtDalle.IsEnabled = false;
                txtAlle.IsEnabled = false;
            }
        }

        private void btnAnnulla_Click(object sender, RoutedEventArgs e)
        {
            DialogResult = false;
            Close();
        }

        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            Conferma();
        }

        private void Conferma()
        {
            // ControlloError starts true and any failed check sets it to false; false means the
            // data is incomplete.
            Boolean ControlloError = true;

            // Copies id and "Cognome Nome" from the selected Anagrafica before checking, so an
            // empty name fails the Descrizione test.
            model.ItemCorrente.IdAnagrafica = model.ItemCorrente.Anagrafica.Id;
            model.ItemCorrente.Descrizione = model.ItemCorrente.Anagrafica.Cognome + " " + model.ItemCorrente.Anagrafica.Nome;

            if (String.IsNullOrWhiteSpace(model.ItemCorrente.Descrizione)) ControlloError = false;
            if (FunzioniNumeriche.IsNullOrZero(model.ItemCorrente.DataInizio)) ControlloError = false;
            if (FunzioniNumeriche.IsNullOrZero(model.ItemCorrente.DataFine)) ControlloError = false;
            // Start and end hours must be both set or both empty; exactly one filled is
            // incomplete.
            if (FunzioniNumeriche.IsNullOrZero(model.ItemCorrente.OraInizio) && !FunzioniNumeriche.IsNullOrZero(model.ItemCorrente.OraFine)) ControlloError = false;
            if (!FunzioniNumeriche.IsNullOrZero(model.ItemCorrente.OraInizio) && FunzioniNumeriche.IsNullOrZero(model.ItemCorrente.OraFine)) ControlloError = false;
            // When TipoImpegno is "O", hours become mandatory, so both empty also fails.
            if (model.PdaCorrente.TipiPuntiAddebiti.TipoImpegno == "O")
                if (FunzioniNumeriche.IsNullOrZero(model.ItemCorrente.OraInizio) && FunzioniNumeriche.IsNullOrZero(model.ItemCorrente.OraFine)) ControlloError = false;

            if (!ControlloError)
            {
                MessageBox.Show("Dati incompleti!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            }
            else
            {
                // Tipo "T" entries also need at least one meal and at least one adult or child;
                // each failure shows its own message and stops.
                if (model.PdaCorrente.Tipo == "T")
                {
                    if (!model.ItemCorrente.PastoLunch && !model.ItemCorrente.PastoDinner) { MessageBox.Show("Attenzione bisogna inserire un pasto!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);return; }

                    if (FunzioniNumeriche.IsNullOrZero(model.ItemCorrente.NumeroAdulti) && FunzioniNumeriche.IsNullOrZero(model.ItemCorrente.NumeroBambini))
                    {
                        MessageBox.Show("Attenzione inserire il numero di ospiti!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        return;
                    }
                }

                // In check-in mode availability is not checked; otherwise an unavailable slot
                // keeps the dialog open.
                if(!swcheckin && !model.ControlloDisponibilita()) { MessageBox.Show("Non disponibile!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);}
                else
                {
                    DialogResult = true;
                    Close();

                    // Voucher printing applies only under this licence code and runs after the
                    // dialog has been closed.
                    if (InfoGlobali.LicenzaUso == "876")
                    {
                        BuoniHotel buono = new BuoniHotel();
                        buono.Intestazione = model.ItemCorrente.Anagrafica.Cognome + " " + model.ItemCorrente.Anagrafica.Nome;
                        buono.Intestazione1 = (model.ItemCorrente.DataInizio.Value).ToShortDateString();
                        buono.Intestazione2 = model.PdaCorrente.Codice;
                        // Keeps the first five characters of each time's text, so "09:30:00"
                        // becomes "09:30"; without a start hour the time line stays unset.
                        if (!FunzioniNumeriche.IsNullOrZero(model.ItemCorrente.OraInizio)) 
                            buono.Intestazione3 = model.ItemCorrente.OraInizio.Value.ToString().Substring(0,5) + " - " + model.ItemCorrente.OraFine.Value.ToString().Substring(0,5);

                        buono.Note = model.ItemCorrente.Anagrafica.Annotazioni;

                        // The print is dispatched by name through the customisation library,
                        // passing this window and the filled voucher.
                        LibreriaStampe.ControlloPersonalizzazioni.RichiamoMetodo(this, buono, "Hotel.Buono", "StampaVoucherPDA");
                        
                    }
                }
            }
        }

        private void btnAnagrafica_Click(object sender, RoutedEventArgs e)
        {
            GestioneAnagrafica.WPFRicercaAnagrafica wc = new GestioneAnagrafica.WPFRicercaAnagrafica();
            GestioneAnagrafica.Model.Anagrafica c = wc.ShowDialog();

            if (c == null) return;
            // An Id of 0 from the search clears the person link instead of loading a record.
            if (c.Id == 0) { model.ItemCorrente.IdAnagrafica = null; return; }

            GestioneAnagrafica.Model.Anagrafica an = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(c.Id);

            model.ItemCorrente.IdAnagrafica = an.Id;
            // Descrizione is filled from the record only when still empty, keeping any text
            // already entered.
            if(String.IsNullOrEmpty(model.ItemCorrente.Descrizione)) model.ItemCorrente.Descrizione = an.RagionprineVane;
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            // Meal fields are shown only for points of type "T"; Hidden keeps their layout space.
            if (model.PdaCorrente.TipiPuntiAddebiti.Tipo == "T") model.VisibilitaPasto = Visibility.Visible;
            else model.VisibilitaPasto = Visibility.Hidden;

            bmpScanner.Source = Varie.CaricaImmagine("scanner.ico");


            // Under one licence code, notes are locked for one specific room.
            if (InfoGlobali.LicenzaUso == "335" && model.SalaCorrente.Id == 148)
            {
                txtAnnotazioni.IsEnabled = false;

            }
        }

        private void AcquisizioneDocumento(object sender, RoutedEventArgs e)
        {
            String percorso = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\documenti\\" + InfoGlobali.DatabaseCorrente;

            // Only the first chosen file is stored as the document image; a null result leaves the
            // entry unchanged.
            String[] file = Varie.SceltaFile();

            if (file == null) return;

            model.ItemCorrente.ImmagineDocumento = file[0];
        }

        /// <summary>
        /// Leaving the surname field swaps the history grid for the candidate list and refilters it
        /// on what was typed.
        /// </summary>
        private void txtCognome_LostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            lvAnagrafica.Visibility = Visibility.Visible;
            gridStorico.Visibility = Visibility.Collapsed;

            model.ImpostaFiltroAnagrafica();
        }

        private void lvAnagrafica_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            Modello.Anagrafica anagrafica = lvAnagrafica.SelectedItem as Modello.Anagrafica;

            if (anagrafica != null)
            {
                // Typed surname and name are saved because the loaded record replaces Anagrafica
                // and may have them empty.
                String cognome = model.ItemCorrente.Anagrafica.Cognome;
                String nome = model.ItemCorrente.Anagrafica.Nome;

                model.ItemCorrente.Anagrafica = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(anagrafica.Id);

                if (string.IsNullOrEmpty(model.ItemCorrente.Anagrafica.Cognome)) model.ItemCorrente.Anagrafica.Cognome = cognome;
                if (string.IsNullOrEmpty(model.ItemCorrente.Anagrafica.Nome)) model.ItemCorrente.Anagrafica.Nome = nome;

                // A record with no sex gets "M" as default.
                if (string.IsNullOrEmpty(model.ItemCorrente.Anagrafica.Sesso)) model.ItemCorrente.Anagrafica.Sesso = "M";
            }

            // Runs even with no selection: the list closes and the history of the current person
            // is loaded.
            lvAnagrafica.Visibility = Visibility.Collapsed;
            gridStorico.Visibility = Visibility.Visible;

            model.CaricaStorico();
        }

        private void btnNuovaAnagrafica_Click(object sender, RoutedEventArgs e)
        {
            // Starts a blank person and moves focus to the surname so typing drives the filter.
            model.ItemCorrente.Anagrafica = new GestioneAnagrafica.Model.Anagrafica();
            txtCognome.Focus();
        }

        private void btnImmagine_Click(object sender, RoutedEventArgs e)
        {
            Button btn = (Button)sender;
            if (btn.Tag == null) return;
            Int32 id = Convert.ToInt32(btn.Tag);

            String percorso = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\documenti\\" + InfoGlobali.DatabaseCorrente;

            DirectoryInfo dir = new DirectoryInfo(percorso);

            // Files are looked up by "AO" plus the Tag id padded to ten digits; id 42 gives
            // "AO0000000042*.*", and only the first match is opened.
            String ricerca = "AO" + id.ToString("0000000000") + "*.*";

            FileInfo[] files = dir.GetFiles(ricerca);

            if (files.Count() != 0)Varie.ProcessStart(files[0].FullName);
        }

        private void btnOspite_Click(object sender, RoutedEventArgs e)
        {
            // ComponentePagante is expected to set IdComponente and IdAnagrafica; only when both
            // are set is the person reloaded and Conferma run with its usual checks.
            model.ComponentePagante();

            if(model.ItemCorrente.IdComponente.HasValue && model.ItemCorrente.IdAnagrafica.HasValue)
            {
                model.ItemCorrente.Anagrafica = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(model.ItemCorrente.IdAnagrafica.Value);

                Conferma();
            }
        }
    }
}
