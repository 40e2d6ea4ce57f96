/*
 * Holds the counter-sale commands of the view model: issuing the current receipt, sending it to
 * the fiscal cash register, loading barcode-terminal readings as receipt lines, issuing outside
 * the register, and deleting. EmissioneScontrino is the main path: it validates, checks the
 * register link, numbers and saves the receipt, then prints either through the register/voucher
 * branch or on stamped paper, updates the previous-receipt and running totals on UCVB, posts
 * accounting when configured, and starts a new receipt with NuovoScontrino. EscludiEcr changes
 * Sezionale and sets swEscludiEcr before calling EmissioneScontrino. CollegaRT is called from
 * EmissioneScontrino and writes the register's answer back into ScontrinoCorrente.
 */
using System;
using System.Windows;
using System.Data;
using Microsoft.Win32;
using LibreriaMagazzino;
using LibreriaMagazzino.Model;
using LibreriaMagazzino.DataAccess;
using System.Collections.ObjectModel;
using System.Collections.Generic;
using Libreria;
using GestioneAnagrafica;
using System.Linq;
using System.Linq.Expressions;
using LibreriaContabilita;
using LibreriaContabilita.Model;
using System.Windows.Controls;
using Controlli;
using LibreriaModelStampe.Model;
using LibreriaStampe;
using System.Text.RegularExpressions;
using Venditabanco.Model;
using Venditabanco.DataAccess;
using Varie = Libreria.Varie;
namespace Venditabanco.VVModel
{
    public partial class VenditabancoVVM : ZENRELORModel
    {  
        /// <summary>
        /// Works on ScontrinoCorrente and DocumentoMagazzinoCorrente. Sezionale 99 disables both
        /// the register steps and numbering. Only a run that reaches the end clears
        /// ScontrinoSospeso and calls NuovoScontrino; every earlier return leaves the current
        /// receipt loaded.
        /// </summary>
        internal void EmissioneScontrino()
        {
            // On tabs 0 or 1, when the setting requires payment first, the call only switches to
            // tab 2 and returns. The receipt is issued by a later call.
            if ((NumeroTabControl == 0 || NumeroTabControl == 1) && DGMagazzino.swVenditaBancoPrimaIncasso.GetValueOrDefault())
            {
                RichiamoTabPanel(2);

                return;
            }

            bool sw_ristampa = false;
            // Zero total with a single line that has no article means nothing to issue.
            if (ScontrinoCorrente.TotaleDocumento == 0 && ScontrinoCorrente.ListaMovimentiArticoli.Count() == 1 && ScontrinoCorrente.ListaMovimentiArticoli.First().IdArticolo == null)
                return;
            // A receipt that already has a number is a reprint. It keeps bridator number, skips the
            // numbering block below, and the user is asked before it is printed again.
            if (!string.IsNullOrEmpty(ScontrinoCorrente.NumeroDocumento)) sw_ristampa = true;
            //CONTROLLO SE SCONTRINO NEGATIVO
            if (ScontrinoCorrente.TotaleDocumento < 0 && ScontrinoCorrente.ListaMovimentiArticoli.Count(x => x.TipoRigo == "R") == 0)
            {
                // A negative total is refused unless at least one line has TipoRigo "R".
                MessageBox.Show("Scontrino negativo", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return;
            }
            //STAMPA SCONTRINO SU RT
            if (!swEscludiEcr)
            {
                // The link check runs before numbering, so a failed check returns without
                // consuming a number.
                if (ScontrinoCorrente.Sezionale != 99 && !DocumentoMagazzinoCorrente.IdRegistratoreCassa.IsNullOrZero())
                {
                    bool sw = ControlloCollegamentoRT();
                    if (!sw) return;
                }
            }
            // Register settings are pushed to the printing library before any line is sent to the
            // register.
            if (DatiRT != null) LibreriaStampe.RegistratoreCassa.DatiRT.AggiornaDatiRT(DatiRT);
            //NUMERAZIONE SCONTRINO
            if (ScontrinoCorrente.Sezionale != 99 && !sw_ristampa)
            {
                // The alternative numerator's code is used whenever NumeratoreAlternativo is set.
                var codiceNumeratore = DocumentoMagazzinoCorrente.NumeratoreAlternativo == null ? DocumentoMagazzinoCorrente.Codice : DocumentoMagazzinoCorrente.CodiceNumeratoreAlternativo;
                int giorno = ScontrinoCorrente.DataDocumento.DayOfYear;
                int num = 0;
                // "CO" documents and daily-numbered ones draw from the "DOCMAGU" counter keyed by
                // day of year (1 February gives 32). All others use "DOCMAG" with day 0, which
                // gives one counter per year.
                if (DocumentoMagazzinoCorrente.TipoDocumento == "CO" || DocumentoMagazzinoCorrente.swNumerazioneGiornaliera.GetValueOrDefault())
                    num = Varie.GetNumerazione("DOCMAGU", (int)AziendaCorrente.Codice, CodiceAttivita, ScontrinoCorrente.DataDocumento.Year, giorno, codiceNumeratore, true);
                else
                    num = Varie.GetNumerazione("DOCMAG", (int)AziendaCorrente.Codice, CodiceAttivita, ScontrinoCorrente.DataDocumento.Year, 0, codiceNumeratore, true);
                string nrDocumento = num.ToString();
                // For example, counter 15 with Suffisso "A" gives "15/A".
                if (DocumentoMagazzinoCorrente.Suffisso != null) nrDocumento += "/" + DocumentoMagazzinoCorrente.Suffisso;
                ScontrinoCorrente.NumeroDocumento = nrDocumento;
                ScontrinoCorrente.swSospeso = false;
                // The number and swSospeso=false are saved before any printing. If a later step
                // returns, the receipt stays numbered, and the next call treats it as a reprint.
                MovimentiMagazzino.AggiornaMovimento(ScontrinoCorrente, false);
            }
            //****************
            //STAMPA DOCUMENTO
            //****************
            bool swStampaDoc = true;
            // A receipt dated other than today is never sent to the printer, but the totals and
            // accounting below still run.
            if (ScontrinoCorrente.DataDocumento != DateTime.Today) swStampaDoc = false;
            else
            {
                if (sw_ristampa)
                {
                    // No is the default answer, so Enter skips the reprint.
                    if (MessageBox.Show("Ristampo anche lo scontrino?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question,
                        MessageBoxResult.No) == MessageBoxResult.No) swStampaDoc = false;
                }
            }
            // "CO", and "FT"/"DDT" whose print type is "RC", take the register/voucher branch.
            // Every other document goes to stamped-paper printing in the else branch.
            if (DocumentoMagazzinoCorrente.TipoDocumento == "CO" || ((DocumentoMagazzinoCorrente.TipoDocumento == "FT" || DocumentoMagazzinoCorrente.TipoDocumento == "DDT") && DocumentoMagazzinoCorrente.TipoDocumentoStampa == "RC"))
            {
                // The amount received is stored in the cash payment slot. First throws if
                // ListaTipiIncasso has no cash type.
                if (!ImportoRicevuto.IsNullOrZero())
                {
                    Tipiincassi swTipoIncasso;
                    swTipoIncasso = ListaTipiIncasso.First(x => x.swContanti.GetValueOrDefault());
                    int riga = 0;
                    // Finds which of the four slots already holds the cash type. The last match
                    // wins, and 0 means none.
                    if (ScontrinoCorrente.IdTipoIncasso01 == swTipoIncasso.Id) riga = 1;
                    if (ScontrinoCorrente.IdTipoIncasso02 == swTipoIncasso.Id) riga = 2;
                    if (ScontrinoCorrente.IdTipoIncasso03 == swTipoIncasso.Id) riga = 3;
                    if (ScontrinoCorrente.IdTipoIncasso04 == swTipoIncasso.Id) riga = 4;

                    // With no cash slot found, slot 1 is overwritten, replacing any payment type
                    // it held.
                    if (riga == 0 || riga == 1)
                    {
                        ScontrinoCorrente.IdTipoIncasso01 = swTipoIncasso.Id;
                        ScontrinoCorrente.ImportoIncasso01 = ImportoRicevuto;
                    }
                    else
                       if (riga == 2)
                    {
                        ScontrinoCorrente.IdTipoIncasso02 = swTipoIncasso.Id;
                        ScontrinoCorrente.ImportoIncasso02 = ImportoRicevuto;
                    }
                    else
                    if (riga == 3)
                    {
                        ScontrinoCorrente.IdTipoIncasso03 = swTipoIncasso.Id;
                        ScontrinoCorrente.ImportoIncasso03 = ImportoRicevuto;
                    }
                    else
                    if (riga == 4)
                    {
                        ScontrinoCorrente.IdTipoIncasso04 = swTipoIncasso.Id;
                        ScontrinoCorrente.ImportoIncasso04 = ImportoRicevuto;
                    }
                }
                // Set false for the normal line list here. It is set true only for the
                // excluded-items pass further down.
                ScontrinoCorrente.swStampaEsclusi = false;
                var lstRighe = StampaDocumenti.StampaScontrino(ScontrinoCorrente, DocumentoMagazzinoCorrente, ClienteCorrente.IdAnagrafica, DGMagazzino);
                // Numerocopie of 1 or less leaves the copy count StampaScontrino returned.
                if (Numerocopie > 1) lstRighe.NumeroCopie = Numerocopie;
                //STAMPA BUONO - CONTROLLO
                bool swStampaBuono = false;
                // A voucher is due when ModelloBuono is set and SezionaleStampaBuono is empty or
                // equals the receipt's Sezionale.
                if ((DocumentoMagazzinoCorrente.SezionaleStampaBuono.IsNullOrZero() || ScontrinoCorrente.Sezionale == DocumentoMagazzinoCorrente.SezionaleStampaBuono) &&
                    !string.IsNullOrEmpty(DocumentoMagazzinoCorrente.ModelloBuono))
                    swStampaBuono = true;
                //*******************
                //STAMPA SCONTRINO
                // * ******************
                if (lstRighe.ListaArticoli.Count == 0) swStampaDoc = false;
                // With no register type and a voucher due, only the voucher is printed.
                if (lstRighe.TipoRegistratore == TipoRegistratoreCassa.NONE && swStampaBuono) swStampaDoc = false;
                // This returns after numbering, so the receipt keeps its number without having
                // been printed.
                if (swStampaDoc && !swEscludiEcr && ScontrinoCorrente.Sezionale != 99 && !DocumentoMagazzinoCorrente.IdRegistratoreCassa.IsNullOrZero() && DatiRT.swStampaPdf.GetValueOrDefault()
                    && string.IsNullOrEmpty(DatiRT.IndirizzoEmail))
                {
                    MessageBox.Show("Per creare scontrino in PDF, impostare l'indirizzo E-mail", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                    return;
                }
                if (swStampaDoc && !swEscludiEcr)
                {
                    //STAMPA DOCUMENTO SU RT FISCALE                
                    if (ScontrinoCorrente.Sezionale != 99 && !DocumentoMagazzinoCorrente.IdRegistratoreCassa.IsNullOrZero())
                    {
                        if (DatiRT.swStampaPdf.GetValueOrDefault())
                            lstRighe.swPdf = true;
                        // A non-empty Risposta from the register stops the method. The message is
                        // already shown in CollegaRT unless TipoMovimento is "D".
                        RispostaRT dati = CollegaRT(lstRighe);
                        if (!string.IsNullOrEmpty(dati.Risposta)) return;
                    }
                }
                if (swStampaBuono )
                {                   
                    // "CU" goes to the custom voucher method and "A5" builds a full document. Any
                    // other ModelloBuono value prints no voucher.
                    if (DocumentoMagazzinoCorrente.ModelloBuono == "CU")
                    {
                        ControlloPersonalizzazioni.RichiamoMetodo(this, lstRighe, "DocumentiMagazzino", "BuonoCustom");
                    }
                    if (DocumentoMagazzinoCorrente.ModelloBuono == "A5")
                    {
                        //********************
                        //STAMPA BUONO W A5 **
                        //********************
                        var anag = ListaClienti.Where(dati => dati.Id == ClienteCorrente.Id).FirstOrDefault();
                        ObservableCollection<DocumentiMagazzinoReport> lstDoc = new ObservableCollection<DocumentiMagazzinoReport>();
                        // The new collection created just above is replaced by this result.
                        lstDoc = StampaDocumenti.StampaDocumento(ScontrinoCorrente, DocumentoMagazzinoCorrente, null, DepositoCorrente, null, null, null, null, null, null, true, true, false, anag, DGMagazzino, false);
                        foreach(var doc in lstDoc)
                        {
                            // Each page starts with the default total label, which may be changed
                            // to the credit label below.
                            doc.DescrizioneTotale = "Totale documento";
                            if (!ScontrinoCorrente.IdTipoIncasso01.IsNullOrZero())
                            {
                                var incasso = ListaTipiIncasso.First(x => x.Id == ScontrinoCorrente.IdTipoIncasso01);
                                // A receipt paid in full by a payment type whose
                                // PagamentoRegistratoreCassa is 3 has bridator total labelled as credit
                                // on the A5 voucher.
                                if (incasso.PagamentoRegistratoreCassa==3 && ScontrinoCorrente.ImportoIncasso01 == ScontrinoCorrente.TotaleDocumento)
                                    doc.DescrizioneTotale = "Totale a credito";
                            }
                        }
                        //***************
                        ControlloPersonalizzazioni.RichiamoMetodo(this, lstDoc, "DocumentiMagazzino", "StampaDocumento");
                    }
                }
                // Counts the lines expected on the printout: saved lines (Id not 0) with an
                // article or of type C, A, R or E, plus one for each line with an additional
                // description. Three article lines, one described, give 4.
                int articoli = ScontrinoCorrente.ListaMovimentiArticoli.Where(x => x.Id != 0 && (x.IdArticolo != null || x.TipoRigo == "C" ||
                 x.TipoRigo == "A" || x.TipoRigo == "R" || x.TipoRigo == "E")).Count();
                articoli += ScontrinoCorrente.ListaMovimentiArticoli.Where(x => x.DescrizioneAggiuntiva != null && x.DescrizioneAggiuntiva != "").Count();
                //STAMPA BUONO W ALCUNI ARTICOLI ESCLUSI
                if (lstRighe.ListaArticoli.Count!= articoli && InfoGlobali.LicenzaUso == "1075")
                {
                    ScontrinoCorrente.swStampaEsclusi = true;
                    var lstRighe1 = StampaDocumenti.StampaScontrino(ScontrinoCorrente, DocumentoMagazzinoCorrente, ClienteCorrente.IdAnagrafica, DGMagazzino);
                    lstRighe1.NumeroCopie = 1;
                    if (Numerocopie>1) lstRighe1.NumeroCopie = Numerocopie;
                    ControlloPersonalizzazioni.RichiamoMetodo(this, lstRighe1, "DocumentiMagazzino", "BuonoCustom");
                    // Reset so later StampaScontrino calls build the normal list again.
                    ScontrinoCorrente.swStampaEsclusi = false;
                }
              
            }
            else
            {
                //STAMPA SU BOLLATO
                bool sw = true;
                // swStampaPrezziSi only chooses the default button. The answer in sw decides
                // whether StampaDocumento prints prices.
                if (DocumentoMagazzinoCorrente.swRichiestaStampaPrezzi.GetValueOrDefault())
                {
                    MessageBoxResult mess = MessageBoxResult.No;
                    if (DocumentoMagazzinoCorrente.swStampaPrezziSi.GetValueOrDefault()) mess = MessageBoxResult.Yes;
                    if (MessageBox.Show("Stampa i prezzi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, mess) == MessageBoxResult.No)
                        sw = false;
                    else
                        sw = true;
                }
                var anag = ListaClienti.Where(dati => dati.Id == ClienteCorrente.Id).FirstOrDefault();
                ListaDocumentiStampa = StampaDocumenti.StampaDocumento(ScontrinoCorrente, DocumentoMagazzinoCorrente, null, DepositoCorrente, null, null, null, null, string.Empty, null, sw, true, false, anag, DGMagazzino, false);
                ControlloPersonalizzazioni.RichiamoMetodo(this, ListaDocumentiStampa, "DocumentiMagazzino", "StampaDocumento");
            }
            // UltimiDue adds this receipt to the previous one. Previous 12.50 and current 7.30
            // give 19.80, and 7.30 then becomes the previous total.
            UltimiDue = ScontrinoCorrente.TotaleDocumento + ScontrinoPrecedente.ToDecimal();
            ScontrinoPrecedente = ScontrinoCorrente.TotaleDocumento;
            // "#####0.00" keeps at least one integer digit and two decimals, so 0.5 shows as 0.50.
            UCVB.txtScPrecedente.Text = ScontrinoPrecedente.ToDecimal().ToString("#####0.00");
            RestoPrecedente = ImportoResto;
            UCVB.txtScPrecedenteResto.Text = RestoPrecedente.ToDecimal().ToString("#####0.00");
            UCVB.txtNrPrecedente.Text = ScontrinoCorrente.NumeroDocumento;
            UCVB.txtUltimiDue.Text = UltimiDue.ToDecimal().ToString("#####0.00");
            // With swAttivaTotali the totals accumulate across receipts. Otherwise they restart
            // from this receipt alone.
            if (swAttivaTotali)
            {
                TotaliScontrini = TotaliScontrini.AggiungiValore(ScontrinoCorrente.TotaleDocumento);
                NumeroScontrini = NumeroScontrini.AggiungiValore(1);
            }
            else
            {
                TotaliScontrini = ScontrinoCorrente.TotaleDocumento;
                NumeroScontrini = 1;
            }
            UCVB.txtTotaliscontrino.Text = TotaliScontrini.ToDecimal().ToString("#####0.00");
            // The receipt count is shown in the same two-decimal format as the amounts.
            UCVB.txtNumeroscontrino.Text= ((Decimal?)NumeroScontrini).ToDecimal().ToString("#####0.00");
            // Accounting runs only for a numbered receipt, so Sezionale 99 receipts without a
            // number are skipped.
            if (DocumentoMagazzinoCorrente != null && !string.IsNullOrEmpty(ScontrinoCorrente.NumeroDocumento))
            {
                // Sales receipts ("CO") go to the sales-register posting. Other types use the
                // document's posting cause below.
                if (DocumentoMagazzinoCorrente.swContabilizzazioneCorrispettivi.GetValueOrDefault() && DocumentoMagazzinoCorrente.TipoDocumento == "CO")
                    RegistraPNCorrispettivi(1);
                if (DocumentoMagazzinoCorrente.TipoDocumento != "CO" && !DocumentoMagazzinoCorrente.CausaleRegistrazioneDocumento.IsNullOrZero())
                {
                    // These returns skip NuovoScontrino at the end, so the receipt stays on
                    // screen.
                    if (ScontrinoCorrente.Sezionale == 99 || !Regex.IsMatch(DocumentoMagazzinoCorrente.TipoRichiesta,"[CFS]")) return; //Non eseguo se provvisorio
                    var pn = new Primanota();
                    // An existing entry is reloaded. It is left unchanged when already printed on
                    // the official books or when the cause forbids changes.
                    if (!ScontrinoCorrente.IdPrimaNota.IsNullOrZero())
                    {
                        //PRIMANOTA
                        pn = MovimentiContabili.GetPN((int)ScontrinoCorrente.IdPrimaNota);
                        if (pn.swGiornaleBollato || pn.swRegistriIVA)
                        {
                            MessageBox.Show("Registrazione PN già stampata su bollato, movimento contabile non modificato", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                            return;
                        }
                        if (CausaleCorrente.swRegistrazioneNonModificabile.GetValueOrDefault())
                        {
                            MessageBox.Show("Registrazione PN non modificabile", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                            return;
                        }
                    }
                    if (ScontrinoCorrente.ListaMovimentiArticoli.Count() == 0)
                    {
                        MessageBox.Show("Movimento magazzino senza articoli", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                        return;
                    }
                    // Posting runs only when the cause has a VAT register. The payment cause may
                    // be null when no cause with that Id is in ListaCausali.
                    if (!string.IsNullOrEmpty(CausaleCorrente.RegistroIVA))
                    {
                        Causalicontabili causale = ListaCausali.FirstOrDefault(x => x.Id == DocumentoMagazzinoCorrente.CausaleRegistrazioneIncassoPagamento);
                        Contabilita.RegistraPN(ScontrinoCorrente, DocumentoMagazzinoCorrente, CausaleCorrente, SezionaleCorrente, null, AziendaCorrente, IdAttivita, CodiceAttivita,
                            ClienteCorrente.IdClienteContabilizzazioneFatture, new Libreria.PartiteAperte.Partite(), causale);
                    }
                }
            }
            // The receipt just issued is no longer the suspended one.
            if (ScontrinoCorrente.Id == ScontrinoSospeso) ScontrinoSospeso = 0;
            NuovoScontrino(true);
        }
        /// <summary>
        /// Sends the register line list to the custom "RegistratoreCassaRT" method and returns its
        /// answer. Non-empty Risposta means failure.
        /// </summary>
        RispostaRT CollegaRT(LibreriaModelStampe.Model.RegistratoreCassa Scontrino)
        {
            // dati is filled only by the custom method, and Risposta is read straight after the
            // call.
            RispostaRT dati = null;
            // dati is filled only through the custom method. Bridator Risposta is read straight after
            // the call.
            ControlloPersonalizzazioni.RichiamoMetodo(this, Scontrino, "RegistratoreCassa", "RegistratoreCassaRT",out dati);
            // Errors on "D" movements are not shown here, and such a call returns dati without
            // updating the receipt.
            if (!string.IsNullOrEmpty(dati.Risposta) && Scontrino.TipoMovimento != "D")
            {
                MessageBox.Show(dati.Risposta, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);               
            }
            else
            {
                //Solo se è uno scontrino fiscale aggiorno la tabella registratorecassarigo
                if (Scontrino.TipoMovimento == "V")
                {
                    LibreriaStampe.RegistratoreCassa.DatiRT.AggiornaDatiRT("M", ScontrinoCorrente.Id, ScontrinoCorrente.DataDocumento, (int)ScontrinoCorrente.Sezionale, dati);
                    ScontrinoCorrente.RegCassaNumeroScontrino = Convert.ToInt32(dati.NrScontrino);
                    ScontrinoCorrente.RegCassaNumeroChiusura = Convert.ToInt32(dati.NrChiusura);
                    ScontrinoCorrente.RegCassaMatricola = dati.Matricola;
                    // A non-zero rounding from the register replaces ScontoCassa. Zero or null
                    // keeps the existing discount.
                    if (!dati.Arrotondamento.IsNullOrZero()) ScontrinoCorrente.ScontoCassa = dati.Arrotondamento;
                    MovimentiMagazzino.AggiornaMovimento(ScontrinoCorrente, false);
                }

            }
            return dati;
        }
        /// <summary>
        /// Each reading from the terminal is looked up by barcode ("B") for the current customer.
        /// Found articles go through the same steps as a manually entered line and are closed with
        /// ChiudiRigo. Unknown codes show a message and the loop goes on. EliminaBarcode then runs
        /// on the terminal after the loop, including after unknown codes.
        /// </summary>
        internal void CaricaBarcode()
        {
            int quantita = 1;
            // Adding lines to a receipt that already has a number needs confirmation.
            if (!string.IsNullOrEmpty(ScontrinoCorrente.NumeroDocumento))
            {
                if (MessageBox.Show("Scontrino già emesso. Confermi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                    return;
            }
            ObservableCollection<CodiciBarre> LstTerminali = new ObservableCollection<CodiciBarre>();
            LstTerminali = LibreriaTerminaliBarcode.LetturaBarcode();
            foreach (CodiciBarre l in LstTerminali)
            {
                int articolo = ArticoliProvider.LeggiIdArticolo("B", l.CodiceBarre, ClienteCorrente.Id);
                if (articolo != 0)
                {
                    ItemArticolo = ArchiviProvider.GetArticolo(articolo);
                    RigoScontrino.IdArticolo = articolo;
                    bool sw_um = false;
                    bool swlotti = false;
                    // sw_um and swlotti are set here by ref and passed to LeggiArticolo, so this
                    // call must come first.
                    MovimentiMagazzino.coefficienteUnitaMisura(ItemArticolo, DocumentoMagazzinoCorrente, RigoScontrino, ref sw_um, ref swlotti);
                    decimal? aliquota = null;
                    // A non-zero ImportoEsenzioneIVA on a saved customer is passed on as the rate
                    // for the line.
                    if (ClienteCorrente != null && ClienteCorrente.Id != 0 && !ClienteCorrente.ImportoEsenzioneIVA.IsNullOrZero())
                        aliquota = ClienteCorrente.ImportoEsenzioneIVA;
                    MovimentiMagazzino.LeggiArticolo(ScontrinoCorrente, RigoScontrino, ItemArticolo, DocumentoMagazzinoCorrente, sw_um, swlotti, aliquota);
                    // A reading without a quantity counts as 1.
                    RigoScontrino.QuantitaImputata = l.Quantita==null ? quantita : l.Quantita;
                    ImpostaCodiceArticolo(ItemArticolo.Codice);
                    MovimentiMagazzino.CalcoloQuantita(RigoScontrino.QuantitaImputata, RigoScontrino, DGMagazzino);
                    LibreriaMagazzino.DataAccess.Accise.ValoriAccise(ScontrinoCorrente.DataDocumento, ScontrinoCorrente.utifRegistro, RigoScontrino,
                        ItemArticolo, DocumentoMagazzinoCorrente, DGMagazzino);
                    // The price is calculated after quantity and excise values are in place.
                    // ChiudiRigo then adds the line.
                    CalcoloPrezzo();
                    ChiudiRigo(true);
                }
                else
                {
                    MessageBox.Show("Articolo non trovato - Barcode : " + l.CodiceBarre, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);

                }
            }
            LibreriaTerminaliBarcode.EliminaBarcode();
        }
        /// <summary>
        /// Issues the receipt without the fiscal register. Sezionale 99, or SezionaleStampaBuono
        /// when set, skips the register link check, numbering and register printing in
        /// EmissioneScontrino, while swEscludiEcr also skips the register steps.
        /// </summary>
        internal void EscludiEcr()
        {
            // Confirmation is asked only for a numbered receipt still outside Sezionale 99.
            if (!string.IsNullOrEmpty(ScontrinoCorrente.NumeroDocumento) && ScontrinoCorrente.Sezionale != 99)
            {
                if (MessageBox.Show("Scontrino già emesso. Confermi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                    return;
            }
            ScontrinoCorrente.Sezionale = 99;
            if (!DocumentoMagazzinoCorrente.SezionaleStampaBuono.IsNullOrZero()) ScontrinoCorrente.Sezionale = (byte)DocumentoMagazzinoCorrente.SezionaleStampaBuono;
            ScontrinoCorrente.swSospeso = false;
            // The new Sezionale is saved before EmissioneScontrino reads it.
            MovimentiMagazzino.AggiornaMovimento(ScontrinoCorrente, false);
            swEscludiEcr = true;
            EmissioneScontrino();
            return;

        }
        /// <summary>
        /// A numbered receipt outside Sezionale 99 needs two confirmations, any other receipt one.
        /// After deletion a new receipt starts. If the user declines, focus returns to the article
        /// field.
        /// </summary>
        internal void CancellaScontrino()
        {
            bool sw = true;
            if (!string.IsNullOrEmpty(ScontrinoCorrente.NumeroDocumento)  && ScontrinoCorrente.Sezionale != 99)
            {
                if (MessageBox.Show("Scontrino già stampato. Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                    sw = false;
            }
            if (sw)
            {
                if (MessageBox.Show("Confermi la cancellazione dello scontrino?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes)
                {
                    // Deletes the stored movement through provider. NuovoScontrino then replaces
                    // ScontrinoCorrente.
                    provider.CancellaMovimento(ScontrinoCorrente);
                    NuovoScontrino(true);
                    return;
                }
            }
            FocusArticolo();
          
        }

    }

}
