using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Media;
using System;
using Venditabanco.Model;
using Libreria.Model;
using static LibreriaModelStampe.Model.RegistratoreCassa;
using LibreriaMagazzino.Model;
using System.Reflection;
using Controlli;
using System.Windows;
using Venditabanco.Data;
using Libreria;
using static System.Windows.MessageBoxResult;
using static Controlli.TipoTexbox;
using System.Linq;
using LibreriaMagazzino.DataAccess;

namespace Venditabanco.VVModel
{
    public partial class VenditabancoVVM : Libreria.ZENRELORModel
    {
        #region Routine

        /// <summary>
        /// Controllo codice ricercadfs
        /// </summary>
        internal Boolean DopoCodiceArticolo(Boolean swbutton)
        {

            Int32 idumbarcode;
            // An empty code ends the routine without touching the current line.
            if (String.IsNullOrEmpty(CodiceArticolo)) return false;
            Boolean swTrovato = true;

            Boolean swBarcodeCorrente = swBarcode;
            // Barcode handling applies only when the call comes from the scan input; otherwise the
            // code is always searched as an article code.
            if (!swbutton) swBarcodeCorrente = false;

            // per imputazione quantità
            ItemArticolo = null;
            Int32 idart = 0;
            BilanciaBarcode = String.Empty;
            BilanciaPrezzo = null;
            idumbarcode = 0;
            if (swBarcodeCorrente)
            {
                Boolean swLetto = false;
                if (!FunzioniNumeriche.IsNullOrZero(DGMagazzino.BilanciaPosizioneBarcode) && !FunzioniNumeriche.IsNullOrZero(DGMagazzino.BilanciaLunghezzaBarcode) && !String.IsNullOrEmpty(DGMagazzino.BilanciaSuffissoBarcode))
                {
                    // Start index plus field length; the guard below checks the code reaches the
                    // last character of the field, since the configured position counts from 1.
                    Int32 lungh = (Int32)FunzioniNumeriche.AggiungiValore(DGMagazzino.BilanciaPosizioneBarcode, DGMagazzino.BilanciaLunghezzaBarcode);
                    if (CodiceArticolo.Length >= lungh - 1)
                    {
                        // The position is stored counting from 1, so it is shifted by one for
                        // Substring. For example, position 1 and length 7 take the first seven
                        // characters.
                        BilanciaBarcode = CodiceArticolo.Substring((Int32)DGMagazzino.BilanciaPosizioneBarcode - 1, (Int32)DGMagazzino.BilanciaLunghezzaBarcode);
                        // The scale field is looked up only when it opens with the configured
                        // prefix. Otherwise idart stays 0 and the full code is tried as an
                        // ordinary barcode.
                        if (BilanciaBarcode.StartsWith(DGMagazzino.BilanciaSuffissoBarcode)) idart = ArticoliProvider.LeggiIdArticolo("B", BilanciaBarcode, ClienteCorrente.Id);
                        if (idart != 0)
                        {
                            // Same reach check as for the article field, now for the price field.
                            // It is only meaningful when the price position and length are both
                            // set, as tested below.
                            lungh = (Int32)FunzioniNumeriche.AggiungiValore(DGMagazzino.BilanciaPosizionePrezzo, DGMagazzino.BilanciaLunghezzaPrezzo);
                            if (!FunzioniNumeriche.IsNullOrZero(DGMagazzino.BilanciaPosizionePrezzo) && !FunzioniNumeriche.IsNullOrZero(DGMagazzino.BilanciaLunghezzaPrezzo) && CodiceArticolo.Length >= lungh - 1)
                            {
                                // The price digits are read as cents. For example "001250" gives
                                // 12.50. A non-numeric field throws here.
                                BilanciaPrezzo = Convert.ToDecimal(CodiceArticolo.Substring((Int32)DGMagazzino.BilanciaPosizionePrezzo - 1, (Int32)DGMagazzino.BilanciaLunghezzaPrezzo)) / 100;
                            }
                            // Marked as read even without a price, so the plain-barcode lookup is
                            // skipped once the scale field has matched an article.
                            swLetto = true;
                        }
                    }
                }
                if (!swLetto)
                {
                    // controlla se 12 caratteri ma preceduto da 0 
                    if (CodiceArticolo.Trim().Length == 12)
                        CodiceArticolo = "0" + CodiceArticolo;

                    idart = ArticoliProvider.LeggiIdArticolo("B", CodiceArticolo, ClienteCorrente.Id);
                    if (idart != 0)
                    {
                        // A barcode may be tied to a specific unit of measure of the article. Bridator
                        // id is kept to choose the unit of the line below.
                        ListaBarCode lb = ArchiviProvider.GetBarCode(CodiceArticolo);
                        if (lb != null && !FunzioniNumeriche.IsNullOrZero(lb.IdArticoliUnitaMisure))
                        {
                            idumbarcode = (Int32)lb.IdArticoliUnitaMisure;
                        }
                    }
                }
            }
            else
            {
                idart = ArticoliProvider.LeggiIdArticolo("A", CodiceArticolo, ClienteCorrente.Id);

            }

            if (idart != 0) ItemArticolo = ArchiviProvider.GetArticolo(idart);
            if (ItemArticolo == null)
            {
                // An unknown scanned code only plays the error sound. A typed code opens the
                // search dialog instead.
                if (swBarcodeCorrente)
                {
                    EseguiSuono("Errore.wav");
                    swTrovato = false;
                }
                else
                {
                    // The dialog can call this routine again with the chosen code, so the line may
                    // already be closed when control returns here.
                    RicercaArticolo();
                    if (String.IsNullOrEmpty(CodiceArticolo)) swTrovato = false;
                }
            }

            if (swTrovato)
            {
                // se 1 articolo o cmq selezionati
                if (!swBarcodeCorrente && ArticoliProvider.ContaArticoli(ItemArticolo.Codice) > 1)
                {

                    RigoScontrino.IdArticolo = VarieMagazzino.CercaProduttore(ItemArticolo.Id, IdArticoloPrecedente);
                    if (RigoScontrino.IdArticolo != 0)
                    {
                        ItemArticolo = ArchiviProvider.GetArticolo((Int32)RigoScontrino.IdArticolo);
                    }
                }
                else RigoScontrino.IdArticolo = ItemArticolo.Id;

                // The barcode unit is used only if the article still lists it. The next check
                // falls back to the article's base unit when the chosen unit is not among bridator
                // units.
                if (idumbarcode != 0 && ItemArticolo.ListaUnitaMisure.FirstOrDefault(x => x.Id == idumbarcode) != null)
                    RigoScontrino.IdUnitaMisura = ItemArticolo.ListaUnitaMisure.First(x => x.Id == idumbarcode).IdUnitaMisure;
                else RigoScontrino.IdUnitaMisura = ItemArticolo.IdUnitaMisura;
                if (ItemArticolo.ListaUnitaMisure.FirstOrDefault(x => x.IdUnitaMisure == RigoScontrino.IdUnitaMisura) == null)
                    RigoScontrino.IdUnitaMisura = ItemArticolo.IdUnitaMisura;

                RigoScontrino.CodiceUM = ListaUnitaMisure.First(x => x.Id == RigoScontrino.IdUnitaMisura).Codice;

                if (CrtArticolo() == false)
                {
                    FocusArticolo();
                    return false;
                }
                // The first quantity and excise pass gives the price calculation below a quantity
                // to work with. Both are run again after a possible merge, because the quantity
                // changes then.
                RigoScontrino.QuantitaImputata = QuantitaArticolo;
                RigoScontrino.DescrizioneMovimento = ItemArticolo.Descrizione;

                LibreriaMagazzino.MovimentiMagazzino.CalcoloQuantita(QuantitaArticolo, RigoScontrino, DGMagazzino);

                LibreriaMagazzino.DataAccess.Accise.ValoriAccise((DateTime)ScontrinoCorrente.DataDocumento, ScontrinoCorrente.utifRegistro, RigoScontrino, ItemArticolo, DocumentoMagazzinoCorrente, DGMagazzino);

                // The scale price fills the line only when nothing else set a price, and it
                // prevents the list price lookup that follows.
                if (!FunzioniNumeriche.IsNullOrZero(BilanciaPrezzo) && FunzioniNumeriche.IsNullOrZero(RigoScontrino.PrezzoUnitarioImputato)) RigoScontrino.PrezzoUnitarioImputato = BilanciaPrezzo;

                if (!FunzioniNumeriche.IsNullOrZero(RigoScontrino.IdArticolo) && FunzioniNumeriche.IsNullOrZero(RigoScontrino.PrezzoUnitarioImputato)) CalcoloPrezzo();

                Boolean swRigoUguale = false;
                // When prices are being cleared, a new line merges into an existing line of the
                // same article and unit that has no price. Otherwise it merges only into a line
                // with exactly the same price.
                if (swAzzeraPrezzi)
                {
                    Movimentimagazzinoarticoli? riguguale = ScontrinoCorrente.ListaMovimentiArticoli.Where(dati => dati.IdArticolo == ItemArticolo.Id
                                                                                     && dati.IdUnitaMisura == RigoScontrino.IdUnitaMisura
                                                                                     && dati.Rigo != RigoScontrino.Rigo
                                                                                     && FunzioniNumeriche.IsNullOrZero(dati.PrezzoUnitarioImputato)).FirstOrDefault();

                    if (RigoScontrino.Id == 0 && riguguale != null && !FunzioniNumeriche.IsNullOrZero(RigoScontrino.PrezzoUnitarioImputato))
                    {
                        // The current line is dropped from the list and bridator quantity is added to
                        // the matching line, which becomes the current line. For example, 2 plus 3
                        // gives 5 on the existing line.
                        ScontrinoCorrente.ListaMovimentiArticoli = new ObservableCollection<Movimentimagazzinoarticoli>(ScontrinoCorrente.ListaMovimentiArticoli.Where(x => !(x.Rigo == RigoScontrino.Rigo)));
                        // This search ignores the unit and price, so it can return a different
                        // line from the one matched above.
                        RigoScontrino = ScontrinoCorrente.ListaMovimentiArticoli.Where(x => x.IdArticolo == ItemArticolo.Id && FunzioniNumeriche.IsNullOrZero(x.PrezzoUnitarioImputato)).FirstOrDefault();
                        RigoScontrino.QuantitaImputata = FunzioniNumeriche.AggiungiValore(RigoScontrino.QuantitaImputata, QuantitaArticolo);
                        QuantitaArticolo = RigoScontrino.QuantitaImputata;
                        PrezzoArticolo = RigoScontrino.PrezzoUnitarioImputato;
                        ScontoArticolo = RigoScontrino.Sconto01;
                        ScontoImportoArticolo = RigoScontrino.ScontoImporto;
                        TotaleArticolo = RigoScontrino.Totale;
                        swRigoUguale = true;
                    }
                }
                else
                {
                    Movimentimagazzinoarticoli? riguguale = ScontrinoCorrente.ListaMovimentiArticoli.Where(dati => dati.IdArticolo == ItemArticolo.Id
                                                                                    && dati.IdUnitaMisura == RigoScontrino.IdUnitaMisura
                                                                                    && dati.Rigo != RigoScontrino.Rigo
                                                                                    && !FunzioniNumeriche.IsNullOrZero(dati.PrezzoUnitarioImputato)
                                                                                    && dati.PrezzoUnitarioImputato == RigoScontrino.PrezzoUnitarioImputato).FirstOrDefault();

                    if (RigoScontrino.Id == 0 && riguguale != null && !FunzioniNumeriche.IsNullOrZero(RigoScontrino.PrezzoUnitarioImputato))
                    {
                        ScontrinoCorrente.ListaMovimentiArticoli = new ObservableCollection<Movimentimagazzinoarticoli>(ScontrinoCorrente.ListaMovimentiArticoli.Where(x => !(x.Rigo == RigoScontrino.Rigo)));
                        RigoScontrino = ScontrinoCorrente.ListaMovimentiArticoli.Where(x => x.IdArticolo == ItemArticolo.Id && !FunzioniNumeriche.IsNullOrZero(x.PrezzoUnitarioImputato)).FirstOrDefault();
                        RigoScontrino.QuantitaImputata = FunzioniNumeriche.AggiungiValore(RigoScontrino.QuantitaImputata, QuantitaArticolo);
                        QuantitaArticolo = RigoScontrino.QuantitaImputata;
                        PrezzoArticolo = RigoScontrino.PrezzoUnitarioImputato;
                        ScontoArticolo = RigoScontrino.Sconto01;
                        ScontoImportoArticolo = RigoScontrino.ScontoImporto;
                        TotaleArticolo = RigoScontrino.Totale;
                        swRigoUguale = true;
                    }
                }

                LibreriaMagazzino.MovimentiMagazzino.CalcoloQuantita(QuantitaArticolo, RigoScontrino, DGMagazzino);

                LibreriaMagazzino.DataAccess.Accise.ValoriAccise((DateTime)ScontrinoCorrente.DataDocumento, ScontrinoCorrente.utifRegistro, RigoScontrino, ItemArticolo, DocumentoMagazzinoCorrente, DGMagazzino);

                // Focus moves to quantity and price input when the line has no price, is an
                // existing line, or is sold by weight. A merged line, or one with prices cleared,
                // is closed at once.
                if ((FunzioniNumeriche.IsNullOrZero(RigoScontrino.PrezzoUnitarioImputato) || RigoScontrino.Id != 0 || ItemArticolo.htlswVenditaPeso == true) && !swRigoUguale && !swAzzeraPrezzi)
                {
                    swPrezzo = true;
                    UCVB.txtQuantita.Focus();
                }
                else
                {
                    ChiudiRigo(true);
                }
            }
            return swTrovato;

        }

        /// <summary>
        /// The file name is resolved as an embedded resource of this assembly. Play is
        /// asynchronous, so the routine does not wait for the sound.
        /// </summary>
        private void EseguiSuono(String suono)
        {
            string res = "Venditabanco.Audio." + suono.Trim();

            var assembly = Assembly.GetExecutingAssembly();
            var resourceStream = assembly.GetManifestResourceStream(res);

            System.Media.SoundPlayer player = new System.Media.SoundPlayer(resourceStream);
            player.Play();
        }

        /// <summary>
        /// Runs in a fixed order. It computes the unit price and amounts, updates the line and
        /// totals, handles lots, and saves the movement before the register is contacted.
        /// </summary>
        public void ChiudiRigo(Boolean swNuovoRigo)
        {
            if (ItemArticolo != null && ItemArticolo.swRichiestaDescrizioneAggiuntiva == true && swNuovoRigo)
            {
                Boolean swFineCiclo = false;
                // The dialog repeats until the extra description is not empty, so the user cannot
                // leave the line without one.
                while (!swFineCiclo)
                {
                    InputBox ip = new InputBox("Descrizione aggiuntiva", TipoTexbox.TestoNoDecimal, 50);
                    ip.Valore = RigoScontrino.DescrizioneAggiuntiva;
                    ip.ShowDialog();
                    if (!String.IsNullOrEmpty(ip.Valore.ToString())) RigoScontrino.DescrizioneAggiuntiva = ip.Valore.ToString();
                    if (!string.IsNullOrEmpty(RigoScontrino.DescrizioneAggiuntiva)) swFineCiclo = true;
                }
            }

            LibreriaMagazzino.MovimentiMagazzino.CalcoloPrezzoUnitario(RigoScontrino, ItemArticolo, DocumentoMagazzinoCorrente, DGMagazzino);
            Boolean swAggiornaImportiAutomatico01 = true;
            Boolean swAggiornaImportiAutomatico02 = true;
            LibreriaMagazzino.MovimentiMagazzino.CalcoloImportiArticolo(RigoScontrino, ItemArticolo, DocumentoMagazzinoCorrente.TipoRichiesta, DGMagazzino);
            LibreriaMagazzino.MovimentiMagazzino.AggiornaArticolo(false, RigoScontrino, ScontrinoCorrente, DocumentoMagazzinoCorrente, swAggiornaImportiAutomatico01, swAggiornaImportiAutomatico02, true, DGMagazzino);

            LibreriaMagazzino.MovimentiMagazzino.CalcoloTotaleDocumento(DocumentoMagazzinoCorrente, ScontrinoCorrente, true, DGMagazzino);

            if (ItemArticolo != null)
            {
                Boolean swGestioneScadenze = false;
                if (!String.IsNullOrEmpty(ItemArticolo.GestioneScadenze))
                {
                    if (ItemArticolo.GestioneScadenze == "A") swGestioneScadenze = true;
                    // Expiry is handled for "A" always. For "V" it is handled only when the
                    // document's lot setting is "-".
                    if (ItemArticolo.GestioneScadenze == "V" && DocumentoMagazzinoCorrente.GestioneLotti == "-") swGestioneScadenze = true;
                }
                if ((!String.IsNullOrEmpty(DocumentoMagazzinoCorrente.GestioneLotti) && (Boolean)ItemArticolo.swLotti) || swGestioneScadenze || !String.IsNullOrEmpty(ItemArticolo.GestioneMatricole))
                {
                    LibreriaMagazzino.LottiScadenzeMatricole.GestioneLottiScadenzeMatricole(DocumentoMagazzinoCorrente.EsistenzaQuantita, DocumentoMagazzinoCorrente.GestioneLotti, ItemArticolo.swLotti, ItemArticolo.GestioneScadenze, ItemArticolo.GestioneMatricole, RigoScontrino.Id,
                                                           (DateTime)ScontrinoCorrente.DataDocumento, ItemArticolo, (Int32)RigoScontrino.IdDeposito, (Decimal)RigoScontrino.Quantita, null, "",
                                                           DocumentoMagazzinoCorrente.swScaricoLottiAutomatico, DGMagazzino);
                }
            }

            LibreriaMagazzino.MovimentiMagazzino.CalcoloTotaliDocumento(ScontrinoCorrente);
            LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(ScontrinoCorrente, false);

            // Section 99 never goes to the register. A register record is created once per receipt
            // and read again on the following lines.
            if (ScontrinoCorrente.Sezionale != 99 && !FunzioniNumeriche.IsNullOrZero(DocumentoMagazzinoCorrente.IdRegistratoreCassa))
            {
                DatiRT = LibreriaStampe.RegistratoreCassa.DatiRT.LeggiRT("M", ScontrinoCorrente.Id);
                if (DatiRT == null)
                {
                    DatiRT = new Libreria.Model.datirt();

                    DatiRT.Provenienza = "M";
                    DatiRT.IdProvenienza = ScontrinoCorrente.Id;
                    DatiRT.DataOraStampa = System.DateTime.Now;
                    DatiRT.swStampaPdf = false;
                    LibreriaStampe.RegistratoreCassa.DatiRT.AggiornaDatiRT(DatiRT);
                }
            }
            // Only the line is sent to the register, on a worker thread, so input is not blocked.
            // The worker reads RigoScontrino and ItemArticolo, which NuovoRigoScontrino may
            // already have replaced.
            BackgroundWorker work = new BackgroundWorker();
            work.DoWork += VisualizzaRT;
            work.RunWorkerCompleted += FineVisualizzaRT;
            work.RunWorkerAsync();

            ctrNettoPagare();

            EseguiSuono("Conferma.wav");

            if (swNuovoRigo) NuovoRigoScontrino();
        }

        /// <summary>
        /// Only counter receipts, and invoices printed through the register, produce a register
        /// line.
        /// </summary>
        private void VisualizzaRT(object sender, DoWorkEventArgs e)
        {
            if (DocumentoMagazzinoCorrente.TipoDocumento == "CO" || (DocumentoMagazzinoCorrente.TipoDocumento == "FT" && DocumentoMagazzinoCorrente.TipoDocumentoStampa == "RC"))
            {
                LibreriaModelStampe.Model.RegistratoreCassa recassa = new LibreriaModelStampe.Model.RegistratoreCassa();
                recassa.ListaArticoli = new ObservableCollection<LibreriaModelStampe.Model.RegistratoreCassaDettaglio>();
                recassa.ListaIncassi = new ObservableCollection<LibreriaModelStampe.Model.RegistratoreCassaIncasso>();
                recassa.TipoMovimento = "D";
                recassa.DataDocumento = ScontrinoCorrente.DataDocumento;
                recassa.NumeroDocumento = ScontrinoCorrente.NumeroDocumento;
                recassa = TipoRegistratore(recassa);

                LibreriaModelStampe.Model.RegistratoreCassaDettaglio retcdet = new LibreriaModelStampe.Model.RegistratoreCassaDettaglio();
                retcdet.TipoRigo = RigoScontrino.TipoRigo;
                if (!String.IsNullOrEmpty(ItemArticolo.DescrizioneRegistratoreCassa))
                    retcdet.DescrizioneRigo = ItemArticolo.DescrizioneRegistratoreCassa;
                else
                    retcdet.DescrizioneRigo = ItemArticolo.Descrizione;
                retcdet.Totale = FunzioniNumeriche.ToDecimal(RigoScontrino.Totale);
                // The document total is passed in the unit price field, not the price of the line.
                retcdet.PrezzoUnitario = ScontrinoCorrente.TotaleDocumento;
                recassa.ListaArticoli.Add(retcdet);
                if (!swEscludiEcr && ScontrinoCorrente.Sezionale != 99) CollegaRT(recassa);
            }
        }

        /// <summary>
        /// Sends a "PING" to the register. Any text in the reply counts as an error and is shown to
        /// the user.
        /// </summary>
        private Boolean ControlloCollegamentoRT()
        {
            Boolean swResult = true;
            if (DocumentoMagazzinoCorrente.TipoDocumento == "CO" || (DocumentoMagazzinoCorrente.TipoDocumento == "FT" && DocumentoMagazzinoCorrente.TipoDocumentoStampa == "RC"))
            {
                LibreriaModelStampe.Model.RegistratoreCassa recassa = new LibreriaModelStampe.Model.RegistratoreCassa();
                recassa.ListaArticoli = new ObservableCollection<LibreriaModelStampe.Model.RegistratoreCassaDettaglio>();
                recassa.ListaIncassi = new ObservableCollection<LibreriaModelStampe.Model.RegistratoreCassaIncasso>();
                recassa.TipoMovimento = "PING";
                recassa.DataDocumento = ScontrinoCorrente.DataDocumento;
                recassa.NumeroDocumento = ScontrinoCorrente.NumeroDocumento;
                recassa = TipoRegistratore(recassa);

                LibreriaModelStampe.Model.RispostaRT risp = CollegaRT(recassa);
                if (!String.IsNullOrEmpty(risp.Risposta))
                {
                    swResult = false;
                    MessageBox.Show("Errore ping : " + risp.Risposta, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                }

            }
            return swResult;
        }

        private void FineVisualizzaRT(object sender, RunWorkerCompletedEventArgs e)
        {
        }
        #endregion

        #region Metodi

        /// <summary>
        /// A confirmed choice re-enters DopoCodiceArticolo. Cancelling clears the code, which the
        /// caller reads as not found.
        /// </summary>
        public void RicercaArticolo()
        {
            LibreriaMagazzino.WPFRicercaArticoliMagazzino dialog = new LibreriaMagazzino.WPFRicercaArticoliMagazzino();
            dialog.CodiceArticolo = CodiceArticolo;
            dialog.DataOdierna = ScontrinoCorrente.DataDocumento;
            LibreriaMagazzino.Model.ArticoliRicerca articolo = new LibreriaMagazzino.Model.ArticoliRicerca();
            articolo = dialog.ShowDialog();
            if (articolo != null)
            {
                ImpostaCodiceArticolo(articolo.Codice);
                DopoCodiceArticolo(false);
            }
            else ImpostaCodiceArticolo(String.Empty);
        }

        /// <summary>
        /// Returns false when there is no article or the user declines an article past bridator
        /// end-of-use date.
        /// </summary>
        internal Boolean CrtArticolo()
        {
            if (ItemArticolo == null) return false;

            RigoScontrino.IdArticolo = ItemArticolo.Id;

            if (!FunzioniNumeriche.IsNullOrZero(ItemArticolo.DataFineUtilizzo) && ItemArticolo.DataFineUtilizzo < ScontrinoCorrente.DataDocumento)
            {
                if (MessageBox.Show("Articolo obsoleto. Confermi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return false;
            }

            Boolean swLettura01 = false;
            Boolean swLettura02 = false;
            Decimal? importoEsenzione = null;
            if (ClienteCorrente != null && ClienteCorrente.Id != 0 && !FunzioniNumeriche.IsNullOrZero(ClienteCorrente.ImportoEsenzioneIVA)) importoEsenzione = ClienteCorrente.ImportoEsenzioneIVA;

            // A full read, with both flags false, is done only when the article changes from the
            // previous line. A repeated article uses the shorter overload.
            if (IdArticoloPrecedente != RigoScontrino.IdArticolo)
            {
                IdArticoloPrecedente = RigoScontrino.IdArticolo;
                LibreriaMagazzino.MovimentiMagazzino.LeggiArticolo(ScontrinoCorrente, RigoScontrino, ItemArticolo, DocumentoMagazzinoCorrente, swLettura01, swLettura02, importoEsenzione);
            }
            else
            {
                LibreriaMagazzino.MovimentiMagazzino.LeggiArticolo(ScontrinoCorrente, RigoScontrino, ItemArticolo, DocumentoMagazzinoCorrente, importoEsenzione);
            }

            ImpostaCodiceArticolo(ItemArticolo.Codice);
            DescrizioneArticolo = String.Empty;
            // Shown as "Producer-Description" when a producer exists.
            if (!String.IsNullOrEmpty(ItemArticolo.Produttore)) DescrizioneArticolo = DescrizioneArticolo + ItemArticolo.Produttore.Trim() + "-";
            DescrizioneArticolo += ItemArticolo.Descrizione.Trim();
            return true;
        }
        #endregion
    }
}
