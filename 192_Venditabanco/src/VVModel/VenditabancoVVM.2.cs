using Libreria;
using LibreriaMagazzino;
using LibreriaMagazzino.Data;
using LibreriaMagazzino.Model;
using Main;
using System;
using System.Collections.ObjectModel;
using System.Data;
using System.IO;
using System.Linq;
using System.Printing;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;
using System.Windows.Media.Imaging;
using Venditabanco.DataAccess;
using Venditabanco.Model;
using Venditabanco.VVHelpers;
using Controlli;
using Venditabanco.VVHelpers.DatiClienti;
using Venditabanco.VVHelpers.Movimenti;
using Venditabanco.VVHelpers.Resto;
using Venditabanco.VVHelpers.Articoli;
using Venditabanco.VVHelpers.Menu;
using LibreriaMagazzino.DataAccess;
using Venditabanco.VVModel;
using System.Windows.Threading;


namespace Venditabanco.VVModel

{
    public partial class VenditabancoVVM : ZENRELORModel
    {
        /// <summary>
        /// Opens the customer search dialog and returns the chosen customer's Id, or 0 when no
        /// customer is current after the dialog closes.
        /// </summary>
        internal int RicercaCliente()
        {
            int result = 0;
            WPFVenditabancoRicercaClienti wpfVenditabancoRicercaClienti = new WPFVenditabancoRicercaClienti(this);
            wpfVenditabancoRicercaClienti.ShowDialog();
            if (ClienteCorrente != null)
            {
                result = ClienteCorrente.Id;
                // The customer's fixed discount is copied onto the open receipt straight away, so
                // the change applies without starting a new receipt.
                ScontrinoCorrente.Sconto01 = ClienteCorrente.ScontoFisso;
                // Destinations are read for the receipt's IdClifor, not for ClienteCorrente.Id, so
                // the two are expected to match at this point.
                ListaDestinazioni = provider.GetDestinazioni(ScontrinoCorrente.IdClifor.Value);
                if (ListaDestinazioni != null && ListaDestinazioni.Count() > 0)
                {
                    // A single destination is assigned without asking; with several, the
                    // destination dialog sets it; with none, IdDestinazione is left as it was.
                    if (ListaDestinazioni.Count() == 1)
                    {
                        ScontrinoCorrente.IdDestinazione = ListaDestinazioni.First().Id;
                    }

                    else
                    {
                        WPFVenditabancoRicercaDestinazione wpfVenditabancoRicercaDestinazione = new WPFVenditabancoRicercaDestinazione(this);
                        wpfVenditabancoRicercaDestinazione.ShowDialog();
                    }
                }
            }
            return result;
        }
        public void ImpostaTimer()
        {
            RefreshTimer = new DispatcherTimer();
            // Ticks every two hours; the tick handler only acts during the night window.
            RefreshTimer.Interval = new TimeSpan(2, 0, 0);
            RefreshTimer.Tick += refreshtimer_Tick;
            // Stop before Start makes a repeated call restart the full two-hour interval.
            RefreshTimer.Stop();
            RefreshTimer.Start();
        }
        public void ChiudiTimer()
        {
            if (RefreshTimer != null)
            {
                RefreshTimer.IsEnabled = false;
                RefreshTimer = null;
            }
        }
        private void refreshtimer_Tick(object sender, EventArgs e)
        {
            var ora = DateTime.Now.TimeOfDay;
            // Only ticks that fall between midnight and 06:00 move the working date to today. With
            // a two-hour interval, several ticks can land in that window, and each one resets the
            // receipt and shows the message again.
            if (ora > new TimeSpan(23, 59, 59) || ora < new TimeSpan(6, 00, 00))
            {
                DataLavoro = DateTime.Today;
                // Resetting after the date change makes the next receipt take the new DataLavoro.
                AzzeraScontrino();
                MessageBox.Show("Data aggiornata", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            }
        }
        private void NuovoScontrino(bool swctr)
        {
            // The customer is reloaded only when the selection has changed, so a new receipt gets
            // that customer's current data.
            if (ClienteCorrente != null && ClienteCorrente.Id != IdCliforCorrente)
                ClienteCorrente = LetturaCliente(ClienteCorrente.Id);
            if (DocumentoMagazzinoCorrente.Id != IdDocumentoMagazzino)
                DocumentoMagazzinoCorrente =
                    ListaDocumentiMagazzino.First(x => x.Id == IdDocumentoMagazzino);
            // When the flag is set on a reset, the document type and customer return to their
            // initial values. A null or zero initial id leaves the current choice unchanged.
            if (swctr && DGMagazzino.swVBRitornoDocumento == true)
            {
                if (!FunzioniNumeriche.IsNullOrZero(IdDocumentoMagazzinoIniziale) && DocumentoMagazzinoCorrente.Id != IdDocumentoMagazzinoIniziale)
                {
                    DocumentoMagazzinoCorrente = ListaDocumentiMagazzino.First(x => x.Id == IdDocumentoMagazzinoIniziale);
                    IdDocumentoMagazzino = IdDocumentoMagazzinoIniziale;
                    ImpostaDocumento();
                }
                if (!FunzioniNumeriche.IsNullOrZero(IdCliforCorrenteIniziale) && ClienteCorrente.Id != IdCliforCorrenteIniziale)
                {
                    ClienteCorrente = LetturaCliente(IdCliforCorrenteIniziale);
                    IdCliforCorrente = IdCliforCorrenteIniziale;
                    ImpostaClient();
                }
            }
            // Every header field below is taken from the current document type, customer and
            // deposit, so these must already be set. ClienteCorrente and DepositoCorrente are
            // dereferenced without a null check.
            ScontrinoCorrente = new Movimentimagazzino();
            ScontrinoCorrente.IdAzienda = InfoGlobali.IdAziendaCorrente.Value;
            ScontrinoCorrente.DataDocumento = DataLavoro;
            ScontrinoCorrente.DataConsegnaMerce = DataLavoro;
            // A new receipt starts suspended.
            ScontrinoCorrente.swSospeso = true;
            ScontrinoCorrente.IdDocumentiMagazzino = DocumentoMagazzinoCorrente.Id;
            // An alternative numerator on the document type takes precedence. Otherwise the
            // document type's own Id serves as the numerator id.
            if (!FunzioniNumeriche.IsNullOrZero(DocumentoMagazzinoCorrente.NumeratoreAlternativo))
                ScontrinoCorrente.IdNumeratoreDocumenti =
                    (int)DocumentoMagazzinoCorrente.NumeratoreAlternativo.Value;
            else ScontrinoCorrente.IdNumeratoreDocumenti = DocumentoMagazzinoCorrente.Id;
            ScontrinoCorrente.IdDeposito = DepositoCorrente.Id;
            ScontrinoCorrente.IdDepositoCollegato = null;
            ScontrinoCorrente.IdClifor = ClienteCorrente.Id;
            ScontrinoCorrente.IdListinoVendita = ClienteCorrente.IdListinoVendita;
            ScontrinoCorrente.CodicePagamento = ClienteCorrente.CondizionePagamento;
            ScontrinoCorrente.Iban = ClienteCorrente.Iban;
            ScontrinoCorrente.EsenzioneIva = ClienteCorrente.EsenzioneIva;
            ScontrinoCorrente.IdAgente =
                provider.CercaAgente(ScontrinoCorrente.IdClifor, ScontrinoCorrente.IdDestinazione);
            ScontrinoCorrente.IdTipoPorto = ClienteCorrente.IdTipoPorto;
            ScontrinoCorrente.IdTipoSpedizione = ClienteCorrente.IdTipoSpedizione;
            ScontrinoCorrente.swCalcoloSpeseFattura = ClienteCorrente.swCalcoloSpeseFattura;
            ScontrinoCorrente.swRaggruppamentoDDT =
                ClienteCorrente.swRaggruppamentoDDT;
            ScontrinoCorrente.swRaggruppamentoOrdini =
                ClienteCorrente.swRaggruppamentoOrdini;
            ScontrinoCorrente.swRaggruppamentoDestinazioni =
                ClienteCorrente.swRaggruppamentoDestinazioni;
            ScontrinoCorrente.NumeroCopieFatture = ClienteCorrente.NumeroCopieFatture;
            ScontrinoCorrente.IdCausaleTrasporto = DocumentoMagazzinoCorrente.IdCausaleTrasporto;
            ScontrinoCorrente.AspettoBeni = DocumentoMagazzinoCorrente.AspettoBeni;
            ScontrinoCorrente.TrasportoCura = DocumentoMagazzinoCorrente.TrasportoCura;
            ScontrinoCorrente.Sconto01 = ClienteCorrente.ScontoFisso;
            // The three line lists are created before AggiornaMovimento so that it works on empty
            // collections rather than null ones.
            ScontrinoCorrente.ListaMovimentiArticoli = new ObservableCollection<Movimentimagazzinoarticoli>();
            ScontrinoCorrente.ListaMovimentiConti = new ObservableCollection<Movimentimagazzinoconti>();
            ScontrinoCorrente.ListaMovimentiIva = new ObservableCollection<Movimentimagazzinoiva>();
            NumeroArticoli = 0;
            MovimentiMagazzino.AggiornaMovimento(ScontrinoCorrente, true);
            swNrDocumento = Visibility.Hidden;
            NumeroScontrino = 0;
            IncassoCredito = null;
            ImportoRicevuto = null;
            ImportoResto = null;
            swAzzeraPrezzi = false;
            swEscludiEcr = false;
            Accise.LetturaDatiDocumentoAccise(ScontrinoCorrente, DocumentoMagazzinoCorrente, FunzioniNumeriche.ToInt(DepositoCorrente.IdSede));
            // UCVB may still be null during construction; in that case only the data is reset, not
            // the screen.
            if (UCVB != null)
            {
                UCVB.txtNumeroArticoli.Text = "";
                UCVB.txtResto.Text = "";
                RichiamoPannelloIniziale();
            }
            NuovoRigoScontrino();
        }
        public void CaricaDatiIniziali()
        {
            ImpostaClient();
            UCVB.txtPostazione.Text = Username;
            CaricaDatiArticoli();
        }
        public void CaricaDatiArticoli()
        {
            UCVB.lsbGruppi.Items.Clear();
            UCVB.lsbArticoli.Items.Clear();
            UCVB.lsbRapidi.Items.Clear();
            if (ClienteCorrente != null)
            {
                // Quick keys are the articles returned for type "R" with id 0 for this customer.
                // Their tags use the same layout as article buttons, so RichiamoArticolo handles
                // both.
                var articoli = provider.ArticoliRaggrupamento("R", 0, ClienteCorrente.Id);
                foreach (var item in articoli)
                {
                    // Tag is the article Id padded to ten digits followed by the article code. For
                    // example, Id 42 with code "ABC" gives "0000000042ABC".
                    CreaButton("V", item.Id.ToString("0000000000") + item.Codice, item.Descrizione, null);
                }
            }
        }
        internal void CaricaDatiRaggruppamento()
        {
            UCVB.lsbGruppi.Items.Clear();
            UCVB.lsbArticoli.Items.Clear();
            ListaGruppi = new ObservableCollection<Gruppi>();
            Gruppi gruppo = new Gruppi();
            ObservableCollection<ListaTasti> listatasto = new ObservableCollection<ListaTasti>();
            foreach (var item in ListaRaggruppamenti)
            {
                // Groupings flagged as quick-key groupings get no group button.
                if (item.swRaggruppamentoTastiRapidi == false || item.swRaggruppamentoTastiRapidi == null)
                {
                    var riga = new ListaTasti();
                    riga.Id = item.Id;
                    riga.Tipo = "R";
                    riga.ordine = item.OrdineVenditaBanco;
                    listatasto.Add(riga);
                }
            }
            foreach (var item in ListaGruppiMerceologici)
            {
                var riga = new ListaTasti();
                riga.Id = item.Id;
                riga.Tipo = "G";
                riga.ordine = item.OrdineVenditaBanco;
                listatasto.Add(riga);
            }
            // Buttons with a positive order come first, sorted ascending. Buttons with order 0 or
            // null follow in list order: groupings first, then merchandise groups.
            foreach (var item in listatasto.Where(x => x.ordine > 0).OrderBy(o => o.ordine))
            {
                switch (item.Tipo)
                {
                    case "R":
                        Raggruppamentoarticoli? raggr = ListaRaggruppamenti.First(x => x.Id == item.Id);
                        CreaTastoRaggruppamento(raggr, gruppo);
                        break;
                    case "G":
                        GruppiMerceologici? grumer = ListaGruppiMerceologici.First(x => x.Id == item.Id);
                        CreaTastoGrumer(grumer, gruppo);
                        break;
                }
            }
            foreach (var item in listatasto.Where(x => x.ordine == 0 || x.ordine == null))
            {
                switch (item.Tipo)
                {
                    case "R":
                        Raggruppamentoarticoli? raggr = ListaRaggruppamenti.First(x => x.Id == item.Id);
                        CreaTastoRaggruppamento(raggr, gruppo);
                        break;
                    case "G":
                        GruppiMerceologici? grumer = ListaGruppiMerceologici.First(x => x.Id == item.Id);
                        CreaTastoGrumer(grumer, gruppo);
                        break;
                }
            }
            string chiave = string.Empty;
            // The default grouping's articles are shown first. Without one, the key "G0000000000"
            // asks for merchandise group 0.
            var rdef = ListaRaggruppamenti.FirstOrDefault(x => x.swRaggruppamentoDefault == true);
            if (rdef != null)
                chiave = "R" + rdef.Id.ToString("0000000000");
            if (!string.IsNullOrEmpty(chiave))
                VisualizzaArticoli(chiave);
            else
                VisualizzaArticoli("G0000000000");
        }

        private void CreaTastoGrumer(GruppiMerceologici grumer, Gruppi gruppo)
        {
            // A merchandise group with no articles gets no button.
            if (provider.CountArticoliGruppoMerce(grumer.Id) != 0)
            {
                gruppo = new Gruppi();
                // Group keys are a type letter plus the Id padded to ten digits.
                // VisualizzaArticoli splits them at position 1, so the letters "G" and "R" must
                // stay single characters.
                gruppo.Chiave = "G" + grumer.Id.ToString("0000000000");
                gruppo.Descrizione = grumer.Descrizione;
                ListaGruppi.Add(gruppo);
                CreaButton("G", gruppo.Chiave, grumer.Descrizione, grumer);
            }
        }

        private void CreaTastoRaggruppamento(Raggruppamentoarticoli raggr, Gruppi gruppo)
        {
            gruppo = new Gruppi();
            gruppo.Chiave = "R" + raggr.Id.ToString("0000000000");
            gruppo.Descrizione = raggr.Descrizione;
            ListaGruppi.Add(gruppo);
            // This GruppiMerceologici exists only to carry the grouping's colour and image into
            // CreaButton. It is never stored.
            GruppiMerceologici gr = new GruppiMerceologici();
            gr.Colore = raggr.Colore;
            gr.Immagine = raggr.Immagine;
            CreaButton("R", gruppo.Chiave, raggr.Descrizione, gr);
        }

        private void VisualizzaArticoli(object sender, RoutedEventArgs e)
        {
            // The sender's Tag holds the group key built in CreaTastoGrumer or
            // CreaTastoRaggruppamento.
            var chiave = (sender as Controlli.Button).Tag.ToString();
            VisualizzaArticoli(chiave);
        }
        private void VisualizzaArticoli(string chiave)
        {
            UCVB.lsbArticoli.Items.Clear();
            ObservableCollection<ArticoliRicercaVB> resultModel = new ObservableCollection<ArticoliRicercaVB>();
            if (chiave.Substring(0, 1) == "R" && !string.IsNullOrEmpty(chiave.Substring(1)))
                resultModel = provider.ArticoliRaggrupamento("G", Convert.ToInt32(chiave.Substring(1)), ClienteCorrente.Id);
            if (chiave.Substring(0, 1) == "G" && !string.IsNullOrEmpty(chiave.Substring(1)))
                resultModel = provider.ArticoliGruppoMerce(Convert.ToInt32(chiave.Substring(1)), ClienteCorrente.Id);
            foreach (var item in resultModel)
            {
                CreaButton("A", item.Id.ToString("0000000000") + item.Codice, item.Descrizione, null);
            }
        }
        private void RichiamoArticolo(object sender, RoutedEventArgs e)
        {
            var chiave = (sender as Controlli.Button).Tag.ToString();
            // Skips the ten-digit Id prefix of the tag, so only the article code is passed on.
            ImpostaCodiceArticolo(chiave.Substring(10));
            DopoCodiceArticolo(false);
        }
        private void CreaButton(string tipobottone, string tag, string descrizione, GruppiMerceologici grumer)
        {
            Double size = 10;
            var path = string.Empty;
            if (grumer != null)
                path = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\immagini\" + grumer.Immagine;
            Controlli.Button Btnc = new Controlli.Button()
            {
                HorizontalAlignment = HorizontalAlignment.Left,
                Width = 80,
                Height = 60,
                HorizontalContentAlignment = HorizontalAlignment.Left,
                VerticalAlignment = VerticalAlignment.Center,
                Tag = tag,
            };
            switch (tipobottone)
            {
                case "G":
                case "R":
                    Btnc.Click += VisualizzaArticoli;
                    // The colour is used only when no image will be displayed: either no image
                    // name or a file that is missing.
                    if (grumer != null && !string.IsNullOrEmpty(grumer.Colore) && (string.IsNullOrEmpty(grumer.Immagine) || !File.Exists(path)))
                        Btnc.Background = (Brush)new BrushConverter().ConvertFromString(grumer.Colore);
                    break;
                case "A":
                    Btnc.Click += RichiamoArticolo;
                    break;
                case "V":
                    Btnc.Click += RichiamoArticolo;
                    break;
                default:
                    break;
            }
            // An existing image replaces the text content, and the description moves to the
            // tooltip.
            if (grumer != null && !string.IsNullOrEmpty(grumer.Immagine) && File.Exists(path))
            {
                StackPanel sp = new StackPanel();
                sp.Orientation = Orientation.Horizontal;
                Image immagine = new Image()
                {
                    HorizontalAlignment = HorizontalAlignment.Left,
                    Source = new BitmapImage(new Uri(path, UriKind.Absolute)),
                };
                sp.Children.Add(immagine);
                Btnc.Content = sp;
                Btnc.ToolTip = descrizione;
            }
            else
            {
                Brush colore = Brushes.Black;
                // White text is paired with a coloured background. Without a colour the default
                // black is used.
                if (grumer != null && !string.IsNullOrEmpty(grumer.Colore))
                    colore = Brushes.White;
                Btnc.Content = new TextBlock()
                {
                    FontSize = size,
                    Foreground = colore,
                    Text = descrizione,
                    TextAlignment = TextAlignment.Center,
                    TextWrapping = TextWrapping.Wrap
                };
            }
            switch (tipobottone)
            {
                case "G":
                case "R":
                    UCVB.lsbGruppi.Items.Add(Btnc);
                    break;
                case "A":
                    UCVB.lsbArticoli.Items.Add(Btnc);
                    break;
                case "V":
                    UCVB.lsbRapidi.Items.Add(Btnc);
                    break;
            }
        }
        internal void AltraInstanza()
        {
            object p = MainWindow.NuovaPagina("Venditabanco", false);
        }
        internal void AzzeraScontrino()
        {
            // A receipt that never got a document number is deleted outright. A numbered receipt
            // is kept, and it is posted to the takings journal only when the document type has
            // that option set.
            if (string.IsNullOrEmpty(ScontrinoCorrente.NumeroDocumento))
                provider.CancellaMovimento(ScontrinoCorrente);
            else
            {
                if (DocumentoMagazzinoCorrente.swContabilizzazioneCorrispettivi == true)
                    RegistraPNCorrispettivi(1);
            }
            // A fresh receipt always follows, with the initial document type and customer restored
            // if the return flag is set.
            NuovoScontrino(true);
        }
    }
}
