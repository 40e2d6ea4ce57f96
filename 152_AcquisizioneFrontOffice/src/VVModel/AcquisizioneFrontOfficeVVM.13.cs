/*
 * Imports exported cash-register documents into accounting. ImportaContabilita walks
 * ListaCassaEsporta and sets EsportaCorrente and AttivitaCorrente. It then dispatches on the
 * document type to routines that either resolve the customer/supplier and write first-note entries
 * through PNTestata, PNDettaglio, PNIva and PNAggiorna, or add receipts to daily takings totals.
 * These routines share state through view-model properties (EsportaCorrente, CliforCorrente,
 * AnagraficaCorrente, CausaleCorrente and the Modello rows) rather than parameters, so they only
 * make sense after ImportaContabilita has set EsportaCorrente. After the loop, the latest document
 * date is stored on the link record.
 */
using System;
using System.Linq;
using System.ComponentModel;
using System.Diagnostics;

using Microsoft.EntityFrameworkCore;

using Libreria;
using AcquisizioneFrontOffice.Model;
using Microsoft.Win32;

using AcquisizioneFrontOffice.DataAccess;
using LibreriaContabilita.DataAccess;
using LibreriaContabilita.Model;

namespace AcquisizioneFrontOffice.VVModel
{
    public partial class AcquisizioneFrontOfficeVVM : INotifyPropertyChanged
    {
        #region Contabilizzazione

        public void ImportaContabilita(Stopwatch sw)
        {
            TipoOperazione = "Importazione";

            // Clearing AttivitaCorrente lets the first document decide the activity for the whole
            // run. Later documents reuse it even when their CodiceAttivita differs.
            AttivitaCorrente = null;

            // Starts as null so that the first document always sets it. It ends as the latest
            // DataDocumento of the run.
            DateTime? DataFineOperazioni = null;

            foreach (CassaEsporta itemc in ListaCassaEsporta)
            {
                EsportaCorrente = itemc;

                if (AttivitaCorrente == null)
                {
                    // On the same database the activity comes from the current structure's
                    // IdAttivita. Otherwise it is matched by the document's activity code. First
                    // throws if no activity matches.
                    if (itemc.swStessoDB == true)
                        AttivitaCorrente = AziendaCorrente.ListaAttivita.First(x => x.Id == StrutturaCorrente.IdAttivita);
                    else
                        AttivitaCorrente = AziendaCorrente.ListaAttivita.First(x => x.Codice == itemc.CodiceAttivita);
                }

                // FT and NC go to ImportaFTNCRF, RF and IC go to ImportaRF, and IS and CP have
                // their own routines. Every other listed code, and any unlisted one, is skipped,
                // but its date still counts toward DataFineOperazioni below.
                switch (EsportaCorrente.TipoDocumento)
                {
                    case "FT": ImportaFTNCRF(); break;
                    case "RF": ImportaRF(); break;
                    case "NC": ImportaFTNCRF(); break;
                    case "IC": ImportaRF(); break;
                    case "IS": ImportaIS(); break;
                    case "CP": ImportaCP(); break;
                    case "DC": break;
                    case "EP": break;
                    case "ID": break;
                    case "OC": break;
                    case "PC": break;
                    case "RC": break;
                    case "RD": break;
                    case "RP": break;
                    case "SP": break;
                    case "VS": break;
                    case "VC": break;
                    case "FF": break;
                    case "PF": break;
                }

                // Example: documents dated on days 3, 1 and 5 of a month leave day 5.
                if (DataFineOperazioni == null || itemc.DataDocumento > DataFineOperazioni)
                    DataFineOperazioni = itemc.DataDocumento;
            }

            // The test is != false rather than == true, so if the flag is nullable, a null value
            // also saves the date. An empty document list leaves the date null and nothing is
            // saved.
            if (RaccordoCorrente.swStessoDB != false && DataFineOperazioni != null)
            {
                RaccordoCorrente.DataUltimoPassaggioContabilita = DataFineOperazioni;
                provider.AggiornaRaccordo(RaccordoCorrente);
            }
        }

        /// <summary>
        /// Handles invoices and credit notes, and is also reused by ImportaRF for suspended or
        /// single receipts. It first sets the current customer/supplier, then writes the full VAT
        /// first-note entry.
        /// </summary>
        void ImportaFTNCRF()
        {
            // Ricerca/Aggiornamento Clifor in base al codice fiscale

            RicercaClifor();

            // Genera scrittura prima nota iva

            GeneraPNIva();
        }

        void ImportaRF()
        {
            // Receipts that carry a suspended amount or are flagged as single are booked like
            // invoices, with a customer and a VAT entry. All other receipts are added to the daily
            // takings totals in the else branch.
            if (!FunzioniNumeriche.IsNullOrZero(EsportaCorrente.ImportoSospeso) || (EsportaCorrente.swRFSingole == true))
            {
                // A suspended receipt must not use the VAT section's takings causal. If it does,
                // an error is logged and the document is skipped. An unknown causal code leaves
                // caus null, and reading caus.Id then throws.
                if (!FunzioniNumeriche.IsNullOrZero(EsportaCorrente.ImportoSospeso) && EsportaCorrente.swRFSingole != true)
                {
                    Sezionaliiva seziva = ArchiviProvider.GetSezionaleIva("C", EsportaCorrente.Sezionale);

                    Causalicontabili caus = ListaCausaliContabili.FirstOrDefault(x => x.Codice == EsportaCorrente.CausaleContabile);

                    if (seziva.IdCausaleCorrispettivi == caus.Id)
                    {
                        string strerr = "Causale ricevuta sospesa errata " + EsportaCorrente.TipoDocumento + " data " + EsportaCorrente.DataDocumento.ToShortDateString() + " nr. " + EsportaCorrente.NumeroDocumento;

                        Varie.RegistraLogOperazione("Acq-Contabilità", strerr);

                        // Errors collect in ErroriEsporta, one per line, and the run goes on with
                        // the next document.
                        ErroriEsporta = ErroriEsporta + strerr + Environment.NewLine;
                    }
                    else
                        ImportaFTNCRF();
                }
                else
                    ImportaFTNCRF();
            }
            else
            {
                // Importa Corrispettivi

                foreach (CassaEsportaIva itemi in EsportaCorrente.ListaIva)
                {
                    // VAT rows with both amounts zero, or marked as a gift, are not posted.
                    // Example: Imponibile 100 and Imposta 22 are posted unless swOmaggio is true,
                    // while 0 and 0 are skipped.
                    if ((!FunzioniNumeriche.IsNullOrZero(itemi.Imponibile) || !FunzioniNumeriche.IsNullOrZero(itemi.Imposta)) && itemi.swOmaggio != true)
                        provider.AggiornaCorrispettivi(AttivitaCorrente.Id, EsportaCorrente.Sezionale, EsportaCorrente.DataDocumento, itemi.CodiceIva, itemi.Imponibile, itemi.Imposta);
                }

                // Crea movimenti Prima Nota Conti

                CausaleCorrente = new Causalicontabili();

                // The reason code is expected to exist. If it is missing, CausaleCorrente is null
                // and reading bridator model throws.
                CausaleCorrente = ListaCausaliContabili.FirstOrDefault(x => x.Codice == EsportaCorrente.CausaleContabile);

                // The causal's accounting model is read for the company's balance structure. Its
                // rows supply the default accounts used below.
                ModelloCorrente = ArchiviProvider.LeggiModelloCausale(CausaleCorrente.IdModellicontabili, AziendaCorrente.StrutturaBilancio);

                // Each lookup leaves null when no row has that TipoRigo/Rigo. The branches below
                // test for null before reading IdScheda. ModelloCaparra is the second AC row, and
                // ModelloAC is the first.
                ModelloPA = ModelloCorrente.ListaConti.FirstOrDefault(x => x.TipoRigo == "PA");
                ModelloCP = ModelloCorrente.ListaConti.FirstOrDefault(x => x.TipoRigo == "CP" && x.Rigo == 1);
                ModelloAC = ModelloCorrente.ListaConti.FirstOrDefault(x => x.TipoRigo == "AC" && x.Rigo == 1);
                ModelloIV = ModelloCorrente.ListaConti.FirstOrDefault(x => x.TipoRigo == "IV");
                ModelloCaparra = ModelloCorrente.ListaConti.FirstOrDefault(x => x.TipoRigo == "AC" && x.Rigo == 2);
                ModelloSC = ModelloCorrente.ListaConti.FirstOrDefault(x => x.TipoRigo == "SC" && x.Rigo == 1);

                // Declared outside the loop, so it keeps the value from the previous G row. It is
                // only passed on for rows that reach a non-zero account.
                string tipoconlib = string.Empty;

                foreach (CassaEsportaConti itemc in EsportaCorrente.ListaConti)
                {
                    // Zero means no account was found, and such rows are not posted.
                    int CodiceConto = 0;

                    // esclude movimenti clifor - verranno registrati alla registrazione IVA
                    switch (itemc.Tipo)
                    {
                        // Customer and supplier rows are left at account zero, so they are never
                        // posted as takings here.
                        case "C":
                        case "F":
                        case "S":
                            break;
                        case "G":
                            tipoconlib = "R";
                            switch (itemc.TipoConto)
                            {
                                case "A":
                                case "U":
                                    tipoconlib = itemc.TipoConto;
                                    break;
                                case "I":
                                    tipoconlib = "I";
                                    break;
                                default:
                                    break;
                            }
                            if (tipoconlib == "R" && itemc.swOmaggio == true)
                                tipoconlib = "O";

                            // An account code of zero means the account is taken from the causal
                            // model according to TipoConto. Otherwise it is looked up by code in
                            // ListaSottoconti, where First throws if the code is absent.
                            if (itemc.CodiceConto == 0)
                            {
                                switch (itemc.TipoConto)
                                {
                                    case "A":
                                    case "U":
                                        if (ModelloAC != null)
                                            CodiceConto = (int)ModelloAC.IdScheda;
                                        break;
                                    // V rows stay at zero here, and the fallback below excludes V,
                                    // so a V row without its own account code is never posted.
                                    case "V":
                                        // Se TipoConto = "V" N.B. Conto IVA (codice aliquota - vedi dopo)
                                        break;
                                    case "S":
                                        if (ModelloSC != null)
                                            CodiceConto = ListaSottoconti.First(x => x.Id == ModelloSC.IdScheda).Id;
                                        break;
                                    case "SC":
                                        if (ModelloSC != null)
                                            CodiceConto = ListaSottoconti.First(x => x.Id == ModelloSC.IdScheda).Id;
                                        tipoconlib = "I";
                                        break;
                                    case "I":
                                        // Conto IVA predefinisce la contabilizzazione della testata
                                        break;
                                    // Down-payment rows use the second AC model row and are always
                                    // classed I.
                                    case "CPU":
                                        if (ModelloCaparra != null)
                                            CodiceConto = ListaSottoconti.First(x => x.Id == ModelloCaparra.IdScheda).Id;
                                        tipoconlib = "I";
                                        break;
                                    default:
                                        // Contrpartita = VUOTO o C
                                        if (ModelloCP != null)
                                            CodiceConto = (int)ModelloCP.IdScheda;
                                        break;
                                }
                            }
                            else
                                CodiceConto = ListaSottoconti.First(x => x.Codice == itemc.CodiceConto).Id;

                            if (CodiceConto == 0 && itemc.Tipo == "G" && itemc.TipoConto != "V")
                            {
                                if (ModelloCP != null)
                                    CodiceConto = (int)ModelloCP.IdScheda;
                            }
                            break;
                        default:
                            break;
                    }

                    if (CodiceConto != 0)
                    {
                        // Order, site and cost-centre codes are optional. When a code is given,
                        // First throws if it is not in the cached list.
                        int? IdCommessa = null;
                        int? IdCantiere = null;
                        int? IdCentroCosto = null;
                        decimal impconlib = 0;

                        if (!string.IsNullOrEmpty(itemc.CodiceAppaltoCommessa))
                            IdCommessa = ListaCommesse.First(x => x.Codice == itemc.CodiceAppaltoCommessa).Id;

                        if (!string.IsNullOrEmpty(itemc.CodiceCantiere))
                            IdCantiere = ListaCantieri.First(x => x.Codice == itemc.CodiceCantiere).Id;

                        if (!string.IsNullOrEmpty(itemc.CodiceCentroCosto))
                            IdCentroCosto = ListaCentriCosto.First(x => x.Codice == itemc.CodiceCentroCosto).Id;

                        // Avere overrides Dare when both are set. Example: Dare 50 and Avere 30
                        // give 30.
                        if (!FunzioniNumeriche.IsNullOrZero(itemc.Dare))
                            impconlib = FunzioniNumeriche.ToDecimal(itemc.Dare);

                        if (!FunzioniNumeriche.IsNullOrZero(itemc.Avere))
                            impconlib = FunzioniNumeriche.ToDecimal(itemc.Avere);

                        // S rows are posted with the opposite sign. Example: Avere 30 on an S row
                        // gives -30.
                        if (itemc.TipoConto == "S")
                            impconlib = impconlib * -1;

                        // A row with an account but with both Dare and Avere zero is not posted.
                        if (!FunzioniNumeriche.IsNullOrZero(itemc.Dare) || !FunzioniNumeriche.IsNullOrZero(itemc.Avere))
                            provider.AggiornaCorrispettiviConti(AttivitaCorrente.Id, EsportaCorrente.Sezionale, EsportaCorrente.DataDocumento, tipoconlib, CodiceConto, itemc.CodiceIva, IdCentroCosto, IdCommessa, IdCantiere, impconlib);
                    }
                }
            }
        }

        /// <summary>
        /// Writes only the first-note header. No customer is looked up and no detail is written.
        /// </summary>
        void ImportaIC()
        {
            // Genera scrittura prima nota testata

            PNTestata();
        }

        /// <summary>
        /// Same sequence as an invoice, with customer lookup, header, detail and update, but
        /// without the VAT lines.
        /// </summary>
        void ImportaIS()
        {
            // Ricerca/Aggiornamento Clifor in base al codice fiscale

            RicercaClifor();

            // movimento

            // Genera scrittura prima nota testata

            PNTestata();

            // Genera scrittura prima nota dettaglio

            PNDettaglio();

            // aggiorna primanota

            PNAggiorna();
        }

        /// <summary>
        /// No customer lookup is done. Both records are replaced with empty objects, so the
        /// previous document's customer cannot carry into this entry.
        /// </summary>
        void ImportaCP()
        {
            // movimento

            CliforCorrente = new Clifor();
            AnagraficaCorrente = new Anagrafica();

            // Genera scrittura prima nota testata

            PNTestata();

            // Genera scrittura prima nota dettaglio

            PNDettaglio();

            // aggiorna primanota

            PNAggiorna();
        }

        void RicercaClifor()
        {
            // Reset first, so documents that skip the branch below, such as plain RF receipts,
            // leave empty records instead of the previous document's.
            CliforCorrente = new Clifor();
            AnagraficaCorrente = new Anagrafica();

            // The condition reduces to "not RF, or RF flagged single". A suspended RF that is not
            // single therefore goes on with empty records.
            if (EsportaCorrente.TipoDocumento != "RF" || (EsportaCorrente.TipoDocumento == "RF" && EsportaCorrente.swRFSingole == true))
            {
                // On the same database the exported registry is copied as is. An exported Clifor
                // with a non-zero Id is reused; otherwise it is found by registry Id or created.
                if (EsportaCorrente.swStessoDB == true)
                {
                    GestioneDB.CopiaProprieta<Anagrafica, Anagrafica>(EsportaCorrente.Anagrafica, AnagraficaCorrente);
                    if (EsportaCorrente.Clifor.Id != 0)
                    {
                        GestioneDB.CopiaProprieta<Clifor, Clifor>(EsportaCorrente.Clifor, CliforCorrente);
                    }
                    else
                    {
                        // Matches the cached list by registry Id, which is only meaningful because
                        // both sides share the database.
                        GestioneAnagrafica.Model.ClientiFornitori cf = ListaClientiFornitori.FirstOrDefault(x => x.IdAnagrafica == AnagraficaCorrente.Id);

                        if (cf != null)
                        {
                            CliforCorrente = provider.LeggiClifor(cf.Id);
                        }
                        else
                        {
                            // The new record gets the next CLIFOR number, has its grouping and
                            // invoice-charge flags cleared, and takes the default business sector.
                            // First throws if no sector is marked as default.
                            CliforCorrente = new Clifor();
                            CliforCorrente.IdAnagrafica = AnagraficaCorrente.Id;
                            CliforCorrente.Codice = Varie.GetNumerazione("CLIFOR", 0, 0, 0, 0, "", true);
                            CliforCorrente.swCalcoloSpeseFattura = false;
                            CliforCorrente.swRaggruppamentoDDT = false;
                            CliforCorrente.swRaggruppamentoOrdini = false;
                            CliforCorrente.swRaggruppamentoEffetti = false;
                            CliforCorrente.swRaggruppamentoDestinazioni = false;
                            CliforCorrente.swIndirizzoRibaResidenza = false;
                            CliforCorrente.IdSettoreAttivita = ListaSettoriAttivita.First(x => x.swPredefinito == true).Id;
                            CliforCorrente.swInvioDatiFatture = true;
                            provider.InsertClifor(CliforCorrente);
                            // Reloaded so that later documents in the same run find this record
                            // instead of creating it again.
                            ListaClientiFornitori = ArchiviProvider.GetClientiFornitori(FunzioniNumeriche.ToInt(AziendaCorrente.StrutturaBilancio));
                        }
                    }
                }
                else
                {
                    GestioneAnagrafica.Model.ClientiFornitori cf = new GestioneAnagrafica.Model.ClientiFornitori();
                    cf = null;

                    // On a separate database, matching goes by tax code first, then VAT number,
                    // then company name. The first match wins, and empty codes are skipped. The
                    // name match still runs when RagionprineVane is empty, so it can pick any
                    // customer whose name is equal to it.
                    if (!string.IsNullOrEmpty(EsportaCorrente.Anagrafica.CodiceFiscale))
                    {
                        cf = ListaClientiFornitori.FirstOrDefault(x => x.CodiceFiscale == EsportaCorrente.Anagrafica.CodiceFiscale);

                        if (cf != null)
                        {
                            // The full records are read through the provider, and the cached list
                            // entry only supplies the Ids.
                            CliforCorrente = provider.LeggiClifor(cf.Id);
                            AnagraficaCorrente = provider.LeggiAnagrafica(cf.IdAnagrafica);
                            return;
                        }
                    }

                    // Cleared so a failed tax-code search does not leak into the VAT-number
                    // search.
                    cf = null;

                    if (!string.IsNullOrEmpty(EsportaCorrente.Anagrafica.PartitaIva))
                    {
                        cf = ListaClientiFornitori.FirstOrDefault(x => x.PartitaIva == EsportaCorrente.Anagrafica.PartitaIva);

                        if (cf != null)
                        {
                            CliforCorrente = provider.LeggiClifor(cf.Id);
                            AnagraficaCorrente = provider.LeggiAnagrafica(cf.IdAnagrafica);
                            return;
                        }
                    }

                    // Se non trova conferma CF - PIVA ricerca per Rag. Soc.

                    cf = ListaClientiFornitori.FirstOrDefault(x => x.RagionprineVane == EsportaCorrente.Anagrafica.RagionprineVane);

                    if (cf != null)
                    {
                        CliforCorrente = provider.LeggiClifor(cf.Id);
                        AnagraficaCorrente = provider.LeggiAnagrafica(cf.IdAnagrafica);
                        return;
                    }

                    // Inserimento nuovo Clifor

                    GestioneDB.CopiaProprieta<Anagrafica, Anagrafica>(EsportaCorrente.Anagrafica, AnagraficaCorrente);
                    // Ids are zeroed so both records are inserted as new rows. The registry is
                    // inserted first because the customer uses bridator new Id.
                    AnagraficaCorrente.Id = 0;
                    provider.InsertAnagrafica(AnagraficaCorrente);

                    // Copied from the export, then given a zero Id, a new number and the Id of the
                    // registry just inserted.
                    GestioneDB.CopiaProprieta<Clifor, Clifor>(EsportaCorrente.Clifor, CliforCorrente);
                    CliforCorrente.Id = 0;
                    CliforCorrente.Codice = Varie.GetNumerazione("CLIFOR", 0, 0, 0, 0, "", true);
                    CliforCorrente.IdAnagrafica = AnagraficaCorrente.Id;

                    // inserisce sotto conto da ordine -> mancando in questo caso deve inserire i dati di numerazione
                    CliforCorrente.htlCanale = null;
                    CliforCorrente.htlIdCtrHotel = null;

                    // inserisceco codici contabili da ammodernizzare
                    CliforCorrente.CondizionePagamento = null;
                    CliforCorrente.Zona = null;
                    CliforCorrente.EsenzioneIva = null;
                    CliforCorrente.IdSottocontoCosto = null;
                    CliforCorrente.IdSottocontoRicavo = null;
                    CliforCorrente.IdClienteContabilizzazioneFatture = null;
                    CliforCorrente.IdClienteFatturaGiroTre = null;
                    CliforCorrente.IdListinoVendita = null;
                    CliforCorrente.IdTipoPorto = null;
                    CliforCorrente.IdTipoSpedizione = null;
                    CliforCorrente.IdVettore = null;

                    CliforCorrente.htlCodiceIva = null;

                    // Uses the default business sector, and First throws if none is marked as
                    // default.
                    CliforCorrente.IdSettoreAttivita = ListaSettoriAttivita.First(x => x.swPredefinito == true).Id;
                    CliforCorrente.swInvioDatiFatture = true;

                    provider.InsertClifor(CliforCorrente);
                    // Reloaded so the next document can match this customer by tax code, VAT
                    // number or name.
                    ListaClientiFornitori = ArchiviProvider.GetClientiFornitori(FunzioniNumeriche.ToInt(AziendaCorrente.StrutturaBilancio));
                }
            }
        }

        /// <summary>
        /// The full sequence for VAT documents: header, detail, VAT lines, then the update.
        /// PNAggiorna runs last in every sequence in this class.
        /// </summary>
        void GeneraPNIva()
        {
            // Genera scrittura prima nota testata

            PNTestata();

            // Genera scrittura prima nota dettaglio

            PNDettaglio();

            // Genera scrittura prima nota iva

            PNIva();

            // aggiorna primanota

            PNAggiorna();
        }

        #endregion
    }
}
