/*
 * Handles what follows the background load of the booking list, then drives the online-payment
 * screen for the current booking. On completion it may fill in average tariffs and position the
 * list. It then decides whether the deposits indicator is shown, starting a second worker when the
 * loaded bookings alone do not settle it. RichiamoPagamentiOnline builds a PagamentiOnline object
 * with gateway credentials and a unique transaction code, and hosts it in nested user controls.
 * The control's events call back here to validate, record the transaction through provider and
 * send it by the gateway chosen by POTipo. A completed send rebuilds the whole screen with
 * RichiamoPagamentiOnline.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;
using Prenotazioni.Model;
using Prenotazioni.DataAccess;
using Controlli;
using System.Windows;
using System.ComponentModel;
using System.Diagnostics;
using Libreria;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using GestioneAnagrafica;
using GestioneAnagrafica.VVModel;
using LibreriaHotel;
using System.Windows.Media.Effects;
using System.Windows.Interop;
using System.Windows.Documents;
using Windows = System.Windows;
using System.IO;
using Libreria.GestioneTabelle;
using Planning.VVModel;
using Planning.DataAccess;
using Varie = Libreria.Varie;

namespace Prenotazioni.VVModel
{
    public partial class PrenotazioniVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Completion handler of the list-loading worker. BackgroundWorker raises it on the thread
        /// that started the worker, so the list and visibility properties set here are UI-safe.
        /// </summary>
        private void _bw_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
            if (e.Error != null)
            {
                // Rethrows the worker's exception here, so a failed load stops before any of the
                // post-processing below runs.
                throw e.Error;
            }

            // Only for this licence code, single-room bookings get their average tariff read one
            // by one, with one provider call per booking on this thread.
            if (InfoGlobali.LicenzaUso == "1062")
            {
                foreach (Prenotazioni.Model.Prenotazioni i in ListaPrenotazioni)
                {
                    if (i.TotaleCamere == 1)
                        i.TariffaMedia = provider.LeggiTariffaMedia(i.Id);
                }
            }

            // Runs after the tariffs are filled, so the list is positioned on final data.
            PosizionaElenco();

            // Any booking with a non-null, non-zero pre-authorisation day count is enough to show
            // the deposits indicator without querying deposits.
            if (ListaPrenotazioni.FirstOrDefault(x => x.GiorniPreAutorizzazione != null && x.GiorniPreAutorizzazione != 0) != null)
                VisibilitaAcconti = Visibility.Visible;

            // Only the exact Hidden state triggers the extra query; if the line above already made
            // it Visible, the second worker is not started.
            if (VisibilitaAcconti == Visibility.Hidden)
                GetPrenotazioniAcconti();
        }

        /// <summary>
        /// Starts a second worker whose result is handled by _bwa_RunWorkerCompleted. Nothing here
        /// waits for it, so ListaAcconti is not filled when this method returns.
        /// </summary>
        private void GetPrenotazioniAcconti()
        {
            BackgroundWorker bwa = new BackgroundWorker();
            bwa.DoWork += new DoWorkEventHandler(bwa_DoWork);
            bwa.RunWorkerCompleted += new RunWorkerCompletedEventHandler(_bwa_RunWorkerCompleted);
            bwa.RunWorkerAsync();
        }

        /// <summary>
        /// Runs off the UI thread and filters by the same structure and state filters as the list,
        /// storing the result in ListaAcconti for the completion handler.
        /// </summary>
        private void bwa_DoWork(object sender, DoWorkEventArgs e)
        {
            ListaAcconti = provider.GetPrenotazioniAcconti(IdStrutturaRicettivaFiltro, ListaStatoFiltro);
        }

        /// <summary>
        /// Runs after bwa_DoWork; errors from the deposits query are rethrown here like those of
        /// the main load.
        /// </summary>
        private void _bwa_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
            if (e.Error != null)
            {
                throw e.Error;
            }
            // Only raises the indicator to Visible; an empty result leaves it as it was.
            if (ListaAcconti.Count() != 0)
                VisibilitaAcconti = Visibility.Visible;
        }

        /// <summary>
        /// Raises PropertyChanged only when a handler is attached, avoiding a null invocation.
        /// </summary>
        public void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        /// <summary>
        /// Rebuilds the second-level button panel for ItemCorrente, which must be non-null because
        /// its Stato is read.
        /// </summary>
        private void CreaPannelloGestione()
        {
            //elenco bottoni di secondo  livello
            Pannello.Svuota();
            // Clears any active selection left from the previous booking before the buttons are
            // re-added.
            Pannello.BottoneAttivo = "";
            Pannello.AggiungiBottone("Dettaglio", new Action(RichiamoDettaglio));
            Pannello.AggiungiBottone("Dati anagrafici", new Action(RichiamoDatiAnagrafici));
            Pannello.AggiungiBottone("Acconti/caparre", new Action(RichiamoAcconti));
            Pannello.AggiungiBottone("Altri dati", new Action(RichiamoAltriDati));
            Pannello.AggiungiBottone("Rooming list", new Action(RichiamoRooming));
            Pannello.AggiungiBottone("Annotazioni", new Action(RichiamoAnnotazioni));
            Pannello.AggiungiBottone("Attivita", new Action(RichiamoAttivita));
            // The cancellation button exists only for bookings in state CA, so the button count
            // varies with the booking.
            if (ItemCorrente.Stato == "CA") Pannello.AggiungiBottone("Cancellazione", new Action(RichiamoCancellazione));
            Pannello.AggiungiBottone("Pagamenti online", new Action(RichiamoPagamentiOnline));
            // The online-payments button is always added but is disabled unless the module check
            // returns exactly true; both false and null disable it.
            bool? pagonlineabilitati = Varie.controlloattivazionemodulo(64, DateTime.Today);
            if (pagonlineabilitati != true) Pannello.DisabilitaBottone("Pagamenti online");
        }

        /// <summary>
        /// Builds the online-payment screen. Uc_OnInviaEmail calls it again after a completed send,
        /// so each send also regenerates the transaction code and reloads the transaction history.
        /// </summary>
        private void RichiamoPagamentiOnline()
        {
            // A null price or a missing client contact aborts before any payment object is
            // created, leaving the current screen untouched.
            decimal? preconto = Preconto(true);
            if (preconto == null)
            {
                MessageBox.Show("Impossibile stabilire il prezzo della prenotazione");
                return;
            }
            if (ItemCorrente.AnagraficaCliente == null)
            {
                System.Windows.MessageBox.Show("Impostare il referente della prenotazione");
                return;
            }

            PagamentoOnlineCorrente = new PagamentiOnline();
            PagamentoOnlineCorrente.ImportoPrenotazione = preconto.Value;
            // Credentials come from the interface configured for the booking's structure; when
            // none matches, each field falls back to GetObviTix, which is called once per field.
            var interfacciamento = InterfacciamentiPO.FirstOrDefault(x => x.IdStruttura == ItemCorrente.IdStrutturaRicettiva);
            PagamentoOnlineCorrente.POAlias = interfacciamento != null ? interfacciamento.POAlias : VarieHotel.GetObviTix().POAlias;
            // With a debugger attached, the alias, secret key and id are replaced by fixed
            // literals after being read.
            if (Debugger.IsAttached)
                PagamentoOnlineCorrente.POAlias = "ALIAS_WEB_PLACEHOLDER";
            PagamentoOnlineCorrente.POChiaveSegreta = interfacciamento != null ? interfacciamento.POChiaveSegreta : VarieHotel.GetObviTix().POChiaveSegreta;
            if (Debugger.IsAttached)
                PagamentoOnlineCorrente.POChiaveSegreta = "SECRET_KEY_PLACEHOLDER";
            PagamentoOnlineCorrente.POTipo = interfacciamento != null ? interfacciamento.POTipo : VarieHotel.GetObviTix().POTipo;
            PagamentoOnlineCorrente.POId = interfacciamento != null ? interfacciamento.POId : VarieHotel.GetObviTix().POId;
            if (Debugger.IsAttached)
                PagamentoOnlineCorrente.POId = "1234";
            PagamentoOnlineCorrente.Tipo = "BOOK";
            PagamentoOnlineCorrente.Identificativo = ItemCorrente.Voucher;
            // Identificativo defaults to the voucher and is replaced by the progressive number
            // only for gateway types 1 and 3.
            UCPagamentiOnline uc;
            if (PagamentoOnlineCorrente.POTipo == 1 || PagamentoOnlineCorrente.POTipo == 3)
            {
                String codtrans = String.Empty;
                // Progressive numbers below 10000 are zero-padded to five digits, e.g. 42 becomes
                // 00042 and the code RESERVATION_00042; larger numbers are used as they are.
                if (ItemCorrente.Progressivo >= 10000)
                {
                    PagamentoOnlineCorrente.Identificativo = ItemCorrente.Progressivo.ToString();
                    codtrans = "RESERVATION_" + ItemCorrente.Progressivo.ToString();
                }
                else
                {
                    PagamentoOnlineCorrente.Identificativo = ItemCorrente.Progressivo.ToString("00000");
                    codtrans = "RESERVATION_" + ItemCorrente.Progressivo.ToString("00000");
                }
                String codt = codtrans;
                // Existing online payments for the booking feed both the transaction history shown
                // in the control and the uniqueness check below.
                List<Prenotazionipagamentionline> listaprgpol = provider.GetPagamentiOnline(ItemCorrente.Id);
                foreach (Prenotazionipagamentionline item in listaprgpol)
                {
                    PagamentoOnlineCorrente.InfoTransactions.Add(new InfoTransation { codTrans = item.CodiceTransazione, importo = item.ImportoTransazione, dataOperazione = item.Data, tipoOperazione = item.Tipo });
                }
                // Appends a counter until the code is unused: if RESERVATION_00042 exists the
                // first try is RESERVATION_00042_0, then _1 and so on, each checked against the
                // stored codes.
                int i = 0;
                while (listaprgpol.FirstOrDefault(x => x.CodiceTransazione == codt) != null)
                {
                    codt = codtrans + "_" + i.ToString();
                    i++;
                }

                // Descrizione reads AnagraficaCliente, which the earlier null check guarantees is
                // set.
                PagamentoOnlineCorrente.setCodTrans(codt);
                PagamentoOnlineCorrente.Descrizione = ItemCorrente.AnagraficaCliente.RagionprineVane;
                // When a suffix was added, the 12-character RESERVATION_ prefix is cut, so the
                // identifier becomes e.g. 00042_0.
                if (codt != codtrans)
                    PagamentoOnlineCorrente.Identificativo = codt.Substring(12);
            }
            // For type 3 the transaction amount starts as the full booking price; other types
            // leave Importo to the user.
            if (PagamentoOnlineCorrente.POTipo == 3)
                PagamentoOnlineCorrente.Importo = PagamentoOnlineCorrente.ImportoPrenotazione;

            // Prefills the email from the booking's client, the address later used by the email
            // and gateway sends.
            if (itemcorrente.AnagraficaCliente != null)
                PagamentoOnlineCorrente.Email = itemcorrente.AnagraficaCliente.IndirizzoEmail;

            // The inner control raises the three events handled below; all of them work on
            // PagamentoOnlineCorrente, so it must not be replaced while the control is shown.
            uc = new UCPagamentiOnline(PagamentoOnlineCorrente);
            uc.OnInviaEmail += Uc_OnInviaEmail;
            uc.OnAnteprimaEmail += Uc_OnAnteprimaEmail;
            uc.OnGeneraLink += Uc_OnGeneraLink;


            // The outer control wraps the inner one inside its ucpagamenti container, and both
            // share the same payment object.
            UCPrenotazioniPagamentiOnline uc2 = new UCPrenotazioniPagamentiOnline(PagamentoOnlineCorrente);
            uc2.ucpagamenti.Children.Add(uc);

            // Replaces whatever management view was showing with the payment screen.
            FrameGestione.Children.Clear();
            FrameGestione.Children.Add(uc2);
        }

        /// <summary>
        /// Fills body through GeneraLink only after the checks pass and the transaction is stored;
        /// any early return leaves body unchanged.
        /// </summary>
        private void Uc_OnGeneraLink(ref String body)
        {
            // A guaranteed transaction must have a zero or null amount.
            if (PagamentoOnlineCorrente.TipoTransazioneNexi.Codice == "GARANTITA" && !Libreria.FunzioniNumeriche.IsNullOrZero(PagamentoOnlineCorrente.Importo))
            {
                MessageBox.Show("In caso di transazione GARANTITA, l'importo della stessa deve essere pari a 0");
                return;
            }
            if ((PagamentoOnlineCorrente.TipoTransazioneNexi.Codice == "RIMBORSABILE" || PagamentoOnlineCorrente.TipoTransazioneNexi.Codice == "NONRIMBORSABILE") && Libreria.FunzioniNumeriche.IsNullOrZero(PagamentoOnlineCorrente.Importo))
            {
                MessageBox.Show("In caso di transazione RIMBORSABILE O NON RIMBORSABILE, inserire l'importo della transazione");
            }
            // A simple transaction only asks for confirmation; every other type first needs a
            // nonce, and a null nonce aborts without saving.
            if (PagamentoOnlineCorrente.TipoTransazioneNexi.Codice == "SEMPLICE")
            {
                MessageBoxResult result = MessageBox.Show("Attenzione, il tipo transazione selezionato non sarà legato ai servizi Nexi Incasso senza pensieri, confermi l'avvio della richiesta di transazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
                if (result == MessageBoxResult.No)
                    return;
            }
            else
            {
                pagamentoonlinecorrente.NexiNonce = getNexiNonce();
                if (pagamentoonlinecorrente.NexiNonce == null)
                    return;
            }
            // The transaction record is saved before the link is generated, so it exists even if
            // link generation fails afterwards.
            Prenotazionipagamentionline pg = new Prenotazionipagamentionline();
            pg.IdPrenotazione = ItemCorrente.Id;
            pg.CodiceTransazione = PagamentoOnlineCorrente.CodTrans;
            pg.ImportoNoShow = pagamentoonlinecorrente.ImportoNoShow;
            pg.ImportoPrenotazione = PagamentoOnlineCorrente.ImportoPrenotazione;
            pg.ImportoTransazione = PagamentoOnlineCorrente.Importo;
            pg.Nonce = PagamentoOnlineCorrente.NexiNonce;
            pg.Tipo = PagamentoOnlineCorrente.Tipo;
            pg.Data = DateTime.Now;
            provider.SalvaPagamentoOnline(pg);

            pagamentoonlinecorrente.GeneraLink(ref body);

        }

        /// <summary>
        /// The preview only fills the bookmarks; nothing is saved or sent.
        /// </summary>
        private void Uc_OnAnteprimaEmail(List<SegnalibroEmail> segnalibri)
        {
            valorizzaSegnalibri(segnalibri);
        }
        /// <summary>
        /// Validates and sends the payment request through the gateway selected by POTipo; values
        /// other than 1, 2 and 3 do nothing but rebuild the screen.
        /// </summary>
        private void Uc_OnInviaEmail(List<SegnalibroEmail> segnalibri)
        {
            // Only null fails this check; an empty description passes for types 1 and 2, while
            // type 3 checks for empty as well.
            if (PagamentoOnlineCorrente.Descrizione == null)
            {
                MessageBox.Show("Descrizione transazione obbligatoria");
                return;
            }
            switch (PagamentoOnlineCorrente.POTipo)
            {
                // Type 1 sends an email from a template. Validation and the nonce step match
                // Uc_OnGeneraLink, and the record is saved before the email is sent.
                case 1:
                    if (PagamentoOnlineCorrente.TipoEmailSelezionato == null)
                    {
                        System.Windows.MessageBox.Show("Nessun template di email selezionato");
                        return;
                    }
                    if (PagamentoOnlineCorrente.TipoTransazioneNexi.Codice == "GARANTITA" && !Libreria.FunzioniNumeriche.IsNullOrZero(PagamentoOnlineCorrente.Importo))
                    {
                        MessageBox.Show("In caso di transazione GARANTITA, l'importo della stessa deve essere pari a 0");
                        return;
                    }
                    if ((PagamentoOnlineCorrente.TipoTransazioneNexi.Codice == "RIMBORSABILE" || PagamentoOnlineCorrente.TipoTransazioneNexi.Codice == "NONRIMBORSABILE") && Libreria.FunzioniNumeriche.IsNullOrZero(PagamentoOnlineCorrente.Importo))
                    {
                        MessageBox.Show("In caso di transazione RIMBORSABILE O NON RIMBORSABILE, inserire l'importo della transazione");
                    }
                    if (PagamentoOnlineCorrente.TipoTransazioneNexi.Codice == "SEMPLICE")
                    {
                        MessageBoxResult result = MessageBox.Show("Attenzione, il tipo transazione selezionato non sarà legato ai servizi Nexi Incasso senza pensieri, confermi l'avvio della richiesta di transazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
                        if (result == MessageBoxResult.No)
                            return;
                    }
                    else
                    {
                        pagamentoonlinecorrente.NexiNonce = getNexiNonce();
                        if (pagamentoonlinecorrente.NexiNonce == null)
                            return;
                    }
                    // Bookmarks are filled only after all checks pass, so an aborted send leaves
                    // them as they were.
                    valorizzaSegnalibri(segnalibri);
                    Prenotazionipagamentionline prg = new Prenotazionipagamentionline();
                    prg.IdPrenotazione = ItemCorrente.Id;
                    prg.CodiceTransazione = PagamentoOnlineCorrente.CodTrans;
                    prg.ImportoNoShow = pagamentoonlinecorrente.ImportoNoShow;
                    prg.ImportoPrenotazione = PagamentoOnlineCorrente.ImportoPrenotazione;
                    prg.ImportoTransazione = PagamentoOnlineCorrente.Importo;
                    prg.Nonce = PagamentoOnlineCorrente.NexiNonce;
                    prg.Tipo = PagamentoOnlineCorrente.Tipo;
                    prg.Data = DateTime.Now;
                    provider.SalvaPagamentoOnline(prg);
                    PagamentoOnlineCorrente.InviaEmail(segnalibri);
                    break;
                // Type 2 needs a cancellation policy because its data and text are copied into the
                // transaction sent to the gateway.
                case 2:
                    if (ItemCorrente.IdCancellationPolicy == null)
                    {
                        MessageBox.Show("Impostare la cancellation policy");
                        return;
                    }
                    // Gateway type 2 uses bridator own transaction type codes, which differ from the
                    // type 1 codes checked above.
                    if (PagamentoOnlineCorrente.TipoTransazioneNexi.Codice == "PrenotazioneGarantita" && !Libreria.FunzioniNumeriche.IsNullOrZero(PagamentoOnlineCorrente.Importo))
                    {
                        MessageBox.Show("In caso di transazione GARANTITA, l'importo della stessa deve essere pari a 0");
                        return;
                    }
                    if ((PagamentoOnlineCorrente.TipoTransazioneNexi.Codice == "PrenotazioneRimborsabile" || PagamentoOnlineCorrente.TipoTransazioneNexi.Codice == "PrenotazioneNonRimborsabile") && Libreria.FunzioniNumeriche.IsNullOrZero(PagamentoOnlineCorrente.Importo))
                    {
                        MessageBox.Show("In caso di transazione RIMBORSABILE O NON RIMBORSABILE, inserire l'importo della transazione");
                    }
                    // A fresh transaction object is built on every send, so no field carries over
                    // from a previous attempt.
                    PagamentoOnlineCorrente.HotelPayTransaction = new HotelPayTransaction();
                    PagamentoOnlineCorrente.HotelPayTransaction.IdStruttura = PagamentoOnlineCorrente.POId;
                    PagamentoOnlineCorrente.HotelPayTransaction.IdTransazione = PagamentoOnlineCorrente.CodTrans;
                    PagamentoOnlineCorrente.HotelPayTransaction.Demo = "1";
                    PagamentoOnlineCorrente.HotelPayTransaction.IdVoucher = ItemCorrente.Voucher;
                    PagamentoOnlineCorrente.HotelPayTransaction.IdPrenconto = null;
                    PagamentoOnlineCorrente.HotelPayTransaction.Lingua = "it";
                    PagamentoOnlineCorrente.HotelPayTransaction.Divisa = "EUR";
                    PagamentoOnlineCorrente.HotelPayTransaction.EmailCliente = PagamentoOnlineCorrente.Email;
                    PagamentoOnlineCorrente.HotelPayTransaction.DescrizioneCliente = ItemCorrente.AnagraficaCliente.RagionprineVane;
                    PagamentoOnlineCorrente.HotelPayTransaction.DescrizionePagamento = PagamentoOnlineCorrente.Descrizione;


                    // The key string joins the structure id, transaction code and secret key as
                    // name=value pairs; CalculateMac turns it into the Controllo value sent with
                    // the request.
                    String Chiave = "IdStruttura=" + PagamentoOnlineCorrente.POId + "&IdTransazione=" + PagamentoOnlineCorrente.CodTrans + "&ChiaveDiCrittografia=" + PagamentoOnlineCorrente.POChiaveSegreta;

                    // For a guaranteed booking the amount, already checked to be zero, is set to
                    // the full booking price before being converted.
                    if (PagamentoOnlineCorrente.TipoTransazioneNexi.Codice == "PrenotazioneGarantita")
                        PagamentoOnlineCorrente.Importo = PagamentoOnlineCorrente.ImportoPrenotazione;
                    // Amounts are sent as whole cents with the fraction truncated, e.g. 123.456
                    // gives 12345.6 and then 12345; zero or negative amounts become 000.
                    PagamentoOnlineCorrente.HotelPayTransaction.ImportoPagamento = PagamentoOnlineCorrente.Importo > 0 ? Math.Truncate(PagamentoOnlineCorrente.Importo * 100).ToString() : "000";
                    PagamentoOnlineCorrente.HotelPayTransaction.Controllo = PagamentoOnlineCorrente.CalculateMac(Chiave);
                    PagamentoOnlineCorrente.HotelPayTransaction.TipoTransazione = PagamentoOnlineCorrente.TipoTransazioneNexi.Codice;
                    // Optional no-show amount and refund percentage also become truncated
                    // hundredths, e.g. 12.5 becomes 1250; null fields are left unset.
                    if (PagamentoOnlineCorrente.ImportoNoShow != null)
                        PagamentoOnlineCorrente.HotelPayTransaction.ImportoNoShow = Math.Truncate((decimal)PagamentoOnlineCorrente.ImportoNoShow * 100).ToString();
                    if (PagamentoOnlineCorrente.GiorniRimborsoTotale != null) pagamentoonlinecorrente.HotelPayTransaction.RimborsoTotaleGg = pagamentoonlinecorrente.GiorniRimborsoTotale.ToString();
                    if (PagamentoOnlineCorrente.GiorniRimborsoParziale != null) PagamentoOnlineCorrente.HotelPayTransaction.RimborsoParzialeGg = PagamentoOnlineCorrente.GiorniRimborsoParziale.ToString();
                    if (PagamentoOnlineCorrente.PercentualeRimborsoParziale != null) PagamentoOnlineCorrente.HotelPayTransaction.RimborsoPercentuale = Math.Truncate((decimal)PagamentoOnlineCorrente.PercentualeRimborsoParziale * 100).ToString();
                    if (PagamentoOnlineCorrente.GiorniNessunRimborso != null) PagamentoOnlineCorrente.HotelPayTransaction.RimborsoNegatoGg = PagamentoOnlineCorrente.GiorniNessunRimborso.ToString();
                    PagamentoOnlineCorrente.HotelPayTransaction.PrenDal = ItemCorrente.DataInizio;
                    PagamentoOnlineCorrente.HotelPayTransaction.PrenAl = ItemCorrente.DataFine;
                    PagamentoOnlineCorrente.HotelPayTransaction.NumeroOspiti = ItemCorrente.TotaleOspiti.ToString();
                    PagamentoOnlineCorrente.HotelPayTransaction.FormatoData = "PERIODO";

                    // The policy is looked up by id in ListaTipiPolitiche; if it is not found,
                    // title and text are simply not sent.
                    Cancellationpolicy cp = ListaTipiPolitiche.FirstOrDefault(x => x.Id == ItemCorrente.IdCancellationPolicy);
                    if (cp != null)
                    {
                        PagamentoOnlineCorrente.HotelPayTransaction.CancellazioneTitolo = cp.Descrizione;
                        // The policy text is stored as RTF, so it is loaded into a FlowDocument
                        // and only its plain text is sent; a null text loads an empty stream.
                        FlowDocument doc1 = new FlowDocument();
                        TextRange textRange = new TextRange(doc1.ContentStart, doc1.ContentEnd);
                        using (MemoryStream ms = new MemoryStream(Encoding.UTF8.GetBytes(cp.Testo ?? String.Empty)))
                        {
                            textRange.Load(ms, DataFormats.Rtf);
                            PagamentoOnlineCorrente.HotelPayTransaction.CancellazioneTesto = textRange.Text;
                        }
                    }

                    // Billing details are attached only when the client record exists and its
                    // relation type equals this code; they are read fresh from the contact
                    // registry.
                    if (ItemCorrente.Clifor != null && ItemCorrente.Clifor.htlTipoRapporto == 12976)
                    {
                        Libreria.DatiFatturazione dt = new Libreria.DatiFatturazione();
                        Anagrafica ag = GestioneAnagraficaProvider.GetAnagrafica(ItemCorrente.Clifor.IdAnagrafica);
                        dt.Cap = ag.CapComuneLegale.HasValue ? ag.CapComuneLegale.Value.ToString() : null;
                        dt.Citta = ag.ComuneLegale;
                        dt.CodFatElet = ag.FECodiceUfficioPA;
                        dt.CODFIS = ag.CodiceFiscale;
                        dt.EmailFatElet = ag.IndirizzoEmailPEC;
                        dt.Indirizzo = ag.IndirizzoLegale;
                        dt.Nazione = ag.Cittadinanza;
                        dt.PIVA = ag.PartitaIva;
                        // The province code needs a town lookup, which is skipped when there is no
                        // legal town or the town is not found.
                        if (ag.ComuneLegale != null)
                        {
                            Comuni cm = RicercaComuneProvider.GetComune(ag.ComuneLegale);
                            if (cm != null)
                                dt.Prov = cm.CodiceAuto;
                        }
                        dt.RagionprineVane = ag.RagionprineVane;
                        PagamentoOnlineCorrente.HotelPayTransaction.DatiFatturazione = dt;
                    }

                    // A failed send returns before the screen is rebuilt, so the user keeps the
                    // entered data. Type 2 saves no transaction record here.
                    if(!PagamentoOnlineCorrente.InviaHotelPay())
                        return;
                    break;
                // Type 3 requires amount, description and email, and records the transaction only
                // after the gateway accepts the request.
                case 3:
                    if (Libreria.FunzioniNumeriche.IsNullOrZero(PagamentoOnlineCorrente.Importo) || String.IsNullOrEmpty(PagamentoOnlineCorrente.Descrizione) || String.IsNullOrEmpty(PagamentoOnlineCorrente.Email))
                    {
                        MessageBox.Show("Descrizione, email e importo transazioni sono tutti campi obbligatori");
                        return;
                    }
                    PagamentoOnlineCorrente.GestPayTransaction = new GestPayTransaction();
                    // The amount is rounded to two decimals and any decimal comma is replaced with
                    // a dot, e.g. 12,50 under a comma-decimal culture is sent as 12.50.
                    PagamentoOnlineCorrente.GestPayTransaction.amount = Libreria.FunzioniNumeriche.Arrotonda(PagamentoOnlineCorrente.Importo, 2).ToString().Replace(',', '.');
                    PagamentoOnlineCorrente.GestPayTransaction.currency = "EUR";
                    PagamentoOnlineCorrente.GestPayTransaction.shopLogin = PagamentoOnlineCorrente.POAlias;
                    PagamentoOnlineCorrente.GestPayTransaction.shopTransactionID = PagamentoOnlineCorrente.CodTrans;
                    PagamentoOnlineCorrente.GestPayTransaction.buyerEmail = PagamentoOnlineCorrente.Email;
                    // On failure nothing is stored and the screen is not rebuilt.
                    if (!PagamentoOnlineCorrente.InviaGestPay())
                        return;
                    MessageBox.Show("Richiesta di pagamento effettuata con successo");
                    Prenotazionipagamentionline prgg = new Prenotazionipagamentionline();
                    prgg.IdPrenotazione = ItemCorrente.Id;
                    prgg.CodiceTransazione = PagamentoOnlineCorrente.CodTrans;
                    prgg.ImportoNoShow = pagamentoonlinecorrente.ImportoNoShow;
                    prgg.ImportoPrenotazione = PagamentoOnlineCorrente.ImportoPrenotazione;
                    prgg.ImportoTransazione = PagamentoOnlineCorrente.Importo;
                    prgg.Nonce = PagamentoOnlineCorrente.NexiNonce;
                    prgg.Tipo = PagamentoOnlineCorrente.Tipo;
                    prgg.Data = DateTime.Now;
                    provider.SalvaPagamentoOnline(prgg);
                    break;

            }
            // Rebuilding reloads the stored transactions, so the next code gets a new suffix
            // whenever the one just saved is among them.
            RichiamoPagamentiOnline();

        }
    }
}
