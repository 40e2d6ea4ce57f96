/*
 * Sends electronic invoices built from accounting journal entries, and routes portal operations to
 * per-portal implementations chosen by a portal code string. The portal operations are downloading
 * attachments, listing and downloading receipts, and picking credentials or a base address. Codes
 * with no implementation either return null quietly or show an error box and return null.
 * InvioDocumentiContabilita reads the entries in the selected range and, for each one, loads
 * shared view-model state (CliforFE, FEAnno, SedeFE, DatiAnnualiFE, SezionaleContabileFE, SegnoFe)
 * before filling a FatturaElettronicaType in a fixed order and passing it to InvioFile with a
 * Tabellafe tracking record. The heading and body builders write into FatturaElettronicaBody[0]
 * and read SegnoFe, so the caller must allocate the one-element body array and set the sign before
 * calling them.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using Libreria;
using FatturazioneElettronica.DataAccess;
using FatturazioneElettronica.Model;
using System.Windows.Controls;
using System.IO;
using System.Xml.Serialization;
using System.Security.Cryptography;
using System.Windows;
using LibreriaWS;
using LibreriaWS.WSAttivazioni;
using FatturazioneElettronica.ClasseFE122;
using FatturazioneElettronica.ClasseFE123;
using LibreriaContabilita.DataAccess;
using LibreriaContabilita.Model;
using Datife = LibreriaMagazzino.Model.Datife;

namespace FatturazioneElettronica.VVModel
{
    public partial class FatturazioneElettronicaVVM : ZENRELORModel

    {
        /// <summary>
        /// Only the "AI" code does any work; "EI", "TS" and "IP" return without doing anything or
        /// showing a message, and any other code shows an error box.
        /// </summary>
        public void DownloadAttach(string portale, string username, string passwordsito, string codiceazienda, bool tipoinvio, string documentguid, string attachguid, string nomefile)
        {
            switch (portale)
            {
                case "AI":
                    DownloadAttachAI(username, passwordsito, tipoinvio, documentguid, attachguid, nomefile);
                    break;
                case "EI":
                    break;
                case "TS":
                    break;
                case "IP":
                    break;

                default:
                    MessageBox.Show("DownloadAttach - Funzione non implementata", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    break;

            }

        }

        /// <summary>
        /// Lists receipts for one document: "AI" and "EI" forward to their own readers, while "TS"
        /// and "IP" return null with no message and an unknown code shows an error before returning
        /// null, so callers must handle a null result. The "AI" branch forwards neither
        /// codiceazienda nor the document date and number; the "EI" branch forwards both.
        /// </summary>
        public ObservableCollection<DatiRicevuta> ListaRicevute(string portale, string username, string passwordsito, string codiceazienda, string partitaiva, bool tipoinvio, string documentguid, bool swriscarica, DateTime dataDocumento, string numeroDocumento)
        {
            switch (portale)
            {
                case "AI":
                    return ListaRicevuteAI(username, passwordsito, tipoinvio, documentguid, swriscarica);
                    break;
                case "EI":
                    return ListaRicevuteEI(username, passwordsito, codiceazienda, tipoinvio, documentguid, swriscarica,dataDocumento,numeroDocumento);
                    break;
                case "TS":
                    return null;
                    break;
                case "IP":
                    return null;
                    break;

                default:
                    MessageBox.Show("ListaRicevute - Funzione non implementata", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    return null;

            }

        }
        /// <summary>
        /// Overload without a document filter; only "AI" produces a collection, and every other
        /// code yields null.
        /// </summary>
        public ObservableCollection<DatiRicevuta> ListaRicevute(string portale, string username, string passwordsito, string codiceazienda, string partitaiva, bool tipoinvio)
        {
            switch (portale)
            {
                case "AI":
                    return ListaRicevuteAI(username, passwordsito, tipoinvio);
                    break;
                case "EI":
                    return null;
                    break;
                case "TS":
                    return null;
                    break;
                case "IP":
                    return null;
                    break;

                default:
                    MessageBox.Show("ListaRicevute - Funzione non implementata", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    return null;

            }

        }
        /// <summary>
        /// Returns whatever DownloadRicevuteAI returns for "AI"; every other code yields null, and
        /// only an unknown code also shows an error box.
        /// </summary>
        public string DownloadRicevute(string portale, string username, string passwordsito, string codiceazienda, string IdRicevuta, string attachmentdirectory, bool tipoinvio)
        {
            switch (portale)
            {
                case "AI":
                    return DownloadRicevuteAI(username, passwordsito, tipoinvio, IdRicevuta, attachmentdirectory);
                    break;
                case "EI":
                    return null;
                    break;
                case "TS":
                    return null;
                    break;
                case "IP":
                    return null;
                    break;

                default:
                    MessageBox.Show("DownloadRicevute - Funzione non implementata", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    return null;

            }

        }

        /// <summary>
        /// For "AI", tipoinvio true replaces the caller's username with a fixed account name and
        /// false passes it through; "EI" always passes it through. "TS", "IP" and any unlisted code
        /// leave the switch and reach the error box, returning null.
        /// </summary>
        private static string FormaUtente(string portale, string username, bool tipoinvio)
        {
            switch (portale)
            {
                case "AI":
                    if (tipoinvio) { return "YOUR_USERNAME\\YOUR_USERNAME"; }
                    else
                    { return username; }
                    break;
                case "EI":
                    return username;
                    break;
                case "TS":
                    break;
                case "IP":
                    break;
            }
            MessageBox.Show("FormaUtente - Funzione non implementata", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            return null;

        }


        /// <summary>
        /// Same selection as FormaUtente for passwords; "TS", "IP" and any unlisted code leave the
        /// switch and reach the error box with a null result.
        /// </summary>
        private static string FormaPassword(string portale, string passwordsito, bool tipoinvio)
        {
            switch (portale)
            {
                case "AI":
                    if (tipoinvio) { return "YOUR_PASSWORD"; }
                    else
                    { return passwordsito; }
                    break;
                case "EI":
                    return passwordsito;
                    break;
                case "TS":
                    break;
            }
            MessageBox.Show("FormaPassword - Funzione non implementata", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            return null;

        }

        /// <summary>
        /// For "AI", tipourl true selects the first of the two fixed base addresses and false the
        /// second. "EI" and "TS" break out and return null without a message, while an unknown code
        /// shows the error box first.
        /// </summary>
        private static string ImpostaUrl(string portale, bool tipourl)
        {
            switch (portale)
            {
                case "AI":
                    if (tipourl) { return "https://demo.mydatacloud.it/API/"; }
                    else
                    { return "https://portale.mydatacloud.it/API/"; }
                    break;
                case "EI":
                    break;
                case "TS":
                    break;
                default:
                    MessageBox.Show("ImpostaUrl - Funzione non implementata", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    return null;

            }
            return null;
        }
        internal void InvioDocumentiContabilita()
        {
            // A start date earlier than the fixed cutoff stops the run before usage is read or any
            // entry is loaded.
            if (DallaData < new DateTime(2022, 1, 1))
            {
                MessageBox.Show("L'invio delle fatture è attivo dal 01/01/2022", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return;
            }

            LeggiUtilizzo();
            // LeggiUtilizzo runs before the company check; a failed ControlloDatiAzienda ends the
            // run with nothing generated.
            if (!ControlloDatiAzienda()) { return; }
            // Entries are filtered by the current company, the DallaData–AllaData range and the
            // DalNumero–AlNumero range.
            ObservableCollection<Primanota> movimenti = provider.GetPN(AziendaCorrente.Id, DallaData, AllaData, DalNumero, AlNumero);
            if (movimenti.Count() != 0)
            {
                foreach (Primanota pn in movimenti)
                {
                    Causalicontabili causalecontabile = new Causalicontabili();
                    // First throws if no customer or supplier matches the entry's Contropartita,
                    // which aborts the whole loop.
                    CliforFE = ListaClifor.First(x => x.Id == pn.Contropartita);
                    // With an AnagraficaFiltro set, entries whose customer belongs to a different
                    // registry record are skipped.
                    if ((AnagraficaFiltro != null) && (CliforFE.IdAnagrafica != AnagraficaFiltro.Id)) { continue; }
                    // CodicePA is cleared for every entry, then set to a fixed recipient code only
                    // for the "AI" or "EI" portal of the current year's setup; other portals leave
                    // it empty.
                    CodicePA = string.Empty;
                    EmailPEc = CliforFE.DatiAnagrafici.EmailPec;
                    FEAnno = ListaFEAnno.FirstOrDefault(x => x.IdFE == FE.Id && x.Esercizio == AnnoFE);
                    if (FEAnno.Portale == "AI") { CodicePA = "G4AI1U8"; }
                    if (FEAnno.Portale == "EI") { CodicePA = "RXMENAR"; }
                    Aziendeattivita attivita = ListaAttivita.First(x => x.Id == pn.IdAttivita);
                    SedeFE = ListaSedi.First(x => x.Id == attivita.IdSede);
                    // DatiFe is replaced with a fresh object for each entry, so nothing carries
                    // over from the previous invoice.
                    DatiFe = new Datife();
                    DatiAnnualiFE = ListaDatiAnnuali.First(x => x.IdAttivita == attivita.Id && x.Anno == AnnoFE);
                    // A missing fiscal regime ends the entire run, not just this entry. Entries
                    // already sent stay sent, and neither the closing message nor
                    // ControlloNumeroDocumenti5 is reached.
                    if (string.IsNullOrEmpty(DatiAnnualiFE.FERegimeFiscale))
                    {
                        MessageBox.Show("Impostare Regime fiscale su dati annuali attività per l'azienda " + AziendaCorrente.DatiAnagrafici.RagionprineVane, Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        return;
                    }
                    if (CtrClifor("C", pn.Id))
                    {
                        // The tracking record is looked up by origin "C" and the entry id, so an
                        // entry that was already processed reuses its record.
                        Tabellafe record = provider.GetTabellaFe("C", pn.Id);
                        // In regeneration mode only entries that already have a record are
                        // considered, and those whose XML file is still in FormazioneDirectory are
                        // skipped. The effect is to rebuild just the records whose file is
                        // missing.
                        if ((swRicreaXml) && record == null)
                        {
                            continue;
                        }
                        if ((swRicreaXml) && record != null && File.Exists(FormazioneDirectory() + "\\" + record.NomeFile.Trim() + ".xml"))
                        {
                            continue;
                        }
                        if (record == null)
                        {
                            // A failed ControlloNumeroDocumenti breaks out of the loop rather than
                            // returning, so the closing message and ControlloNumeroDocumenti5
                            // still run.
                            if (!ControlloNumeroDocumenti()) { break; }
                            record = new Tabellafe();
                            record.Esercizio = AnnoFE;
                            record.Provenienza = "C";
                            record.IdProvenienza = pn.Id;
                            record.Utente = InfoGlobali.CodiceUtente;
                            // DataDocumento.Value throws if the entry has no document date.
                            record.DataDocumento = pn.DataDocumento.Value;
                            record.NumeroDocumento = pn.NumeroDocumento;
                            record.IdAnagrafica = CliforFE.IdAnagrafica;
                            record.IdAzienda = pn.IdAzienda;
                            record.IdPrimanota = pn.Id;
                        }
                        CertificazioneFE = LibreriaContabilita.MovimentiContabili.GetCertificazione(pn.Id, "C");
                        SezionaleContabileFE = new LibreriaContabilita.Model.Sezionaliiva();
                        causalecontabile = LibreriaContabilita.DataAccess.ArchiviProvider.GetCausaleContabile(pn.IdCausaleContabile);
                        // The causal must have SezionaleIVACEE set, because .Value throws on a
                        // null value; the sectional is read with the "V" type.
                        SezionaleContabileFE = LibreriaContabilita.DataAccess.ArchiviProvider.GetSezionaleContabile(causalecontabile.SezionaleIVACEE.Value, "V");
                        ObservableCollection<Primanotadettagliofe> listafe = LibreriaContabilita.MovimentiContabili.LeggiDettaglioFE(pn.Id);
                        // The sign multiplies every amount written by the body builder. Example: a
                        // taxable amount of 100 under a causal whose AggiornamentoIva is "-"
                        // becomes -100 on the line.
                        SegnoFe = 1;
                        if (causalecontabile.AggiornamentoIva == "-") { SegnoFe = -1; }
                        // A TD04 causal on a sectional flagged for intra-community purchases is
                        // rewritten to TD18 with sign -1. The rewrite changes the loaded causal
                        // object, so the heading builder later parses "TD18".
                        if (causalecontabile.TipoDocumento == "TD04" && SezionaleContabileFE.swIntraAcquisti.GetValueOrDefault()) { causalecontabile.TipoDocumento = "TD18"; SegnoFe = -1; }
                        // The document type is stored on the tracking record after the TD18
                        // rewrite, so the record and the XML agree.
                        record.TipoDocumentoFE = causalecontabile.TipoDocumento;
                        ClasseFE123.FatturaElettronicaType fe = new ClasseFE123.FatturaElettronicaType();                        
                        fe.FatturaElettronicaBody = new ClasseFE123.FatturaElettronicaBodyType[1];
                        // The builders run in this order because each fills a part of the same
                        // body element that TestataDocumentoContabilita creates; Certificazione
                        // needs DatiGeneraliDocumento to exist already.
                        ImpostaTestata(fe);
                        TestataDocumentoContabilita(fe, pn, causalecontabile);
                        CorpoContabilita(fe, pn, listafe);
                        Certificazione(fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento);
                        PiedeContabilita(fe, pn, causalecontabile);
                        TotaliIvaContabilita(fe, pn);
                        // A failed send ends the whole run at once, skipping the closing message
                        // and ControlloNumeroDocumenti5.
                        if (!InvioFile(fe, record)) return;
                    }
                }
                // ElencoMovimenti accumulates a running text log; every message is appended with a
                // newline.
                ElencoMovimenti = ElencoMovimenti + "Fine creazione fatturazione elettronica" + Environment.NewLine;
            }
            else
            {
                ElencoMovimenti = ElencoMovimenti + "Nessun documento da elaborare" + Environment.NewLine;
            }
            // Runs after an empty range, a completed loop, or a loop broken by the document-count
            // check.
            ControlloNumeroDocumenti5();
        }



        /// <summary>
        /// Fills the document heading for the 1.2.2 classes: type, currency, date, number and one
        /// linked invoice. The method creates FatturaElettronicaBody[0] itself, but the array must
        /// already exist.
        /// </summary>
        private void TestataDocumentoContabilita(ClasseFE122.FatturaElettronicaType fe, LibreriaContabilita.Model.Primanota pn, Causalicontabili causalecontabile)
        {
            // Testata 1.2.2
            fe.FatturaElettronicaBody[0] = new ClasseFE122.FatturaElettronicaBodyType();
            fe.FatturaElettronicaBody[0].DatiGenerali = new ClasseFE122.DatiGeneraliType();
            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento = new ClasseFE122.DatiGeneraliDocumentoType();
            // Enum.Parse throws ArgumentException if the causal's TipoDocumento is not a member
            // name of TipoDocumentoType.
            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.TipoDocumento = (ClasseFE122.TipoDocumentoType)Enum.Parse(typeof(ClasseFE122.TipoDocumentoType), causalecontabile.TipoDocumento);
            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Divisa = "EUR";
            // The invoice date comes from DataFEEstero, not DataDocumento, and .Value throws if it
            // is null.
            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data = pn.DataFEEstero.Value;
            // With a non-zero CEE VAT protocol, NumeroFEEstero wins when present; otherwise the
            // number is composed. Example: protocol 15, bis 2, sectional 3, type TD18 gives
            // "15-2/3/TD18", and without a bis it gives "15/3/TD18". With no protocol the plain
            // NumeroDocumento is used.
            if (!FunzioniNumeriche.IsNullOrZero(pn.ProtocolloCEEIva))
            {
                if (!string.IsNullOrEmpty(pn.NumeroFEEstero))
                {
                    fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero = pn.NumeroFEEstero;
                }
                else
                {
                    fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero = pn.ProtocolloCEEIva.ToString();
                    if (!FunzioniNumeriche.IsNullOrZero(pn.ProtocolloCEEIvaBis))
                    {
                        fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero = fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero + "-" + pn.ProtocolloCEEIvaBis.Value.ToString();
                    }
                    fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero = fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero + "/" + pn.SezionaleIVA.ToString() + "/" + fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.TipoDocumento.ToString();
                }

            }
            else { fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero = pn.NumeroDocumento; }
            // Exactly one linked invoice is written, pointing at the entry's own document number
            // and date.
            ClasseFE122.DatiDocumentiCorrelatiType[] fecollegate = new ClasseFE122.DatiDocumentiCorrelatiType[1];
            fecollegate[0] = new ClasseFE122.DatiDocumentiCorrelatiType();
            fecollegate[0].IdDocumento = pn.NumeroDocumento;
            fecollegate[0].Data = pn.DataDocumento.Value;
            // DataSpecified must be true, otherwise XmlSerializer omits the Data element.
            fecollegate[0].DataSpecified = true;
            fe.FatturaElettronicaBody[0].DatiGenerali.DatiFattureCollegate = fecollegate;
        }

        /// <summary>
        /// Same heading logic as the 1.2.2 overload, applied to the 1.2.3 classes used by
        /// InvioDocumentiContabilita.
        /// </summary>
        private void TestataDocumentoContabilita(ClasseFE123.FatturaElettronicaType fe, Primanota pn, Causalicontabili causalecontabile)
        {
            // Testata 1.2.3
            fe.FatturaElettronicaBody[0] = new ClasseFE123.FatturaElettronicaBodyType();
            fe.FatturaElettronicaBody[0].DatiGenerali = new ClasseFE123.DatiGeneraliType();
            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento = new ClasseFE123.DatiGeneraliDocumentoType();
            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.TipoDocumento = (ClasseFE123.TipoDocumentoType)Enum.Parse(typeof(ClasseFE123.TipoDocumentoType), causalecontabile.TipoDocumento);                        
            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Divisa = "EUR";
            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data = pn.DataFEEstero.Value;
            if (!FunzioniNumeriche.IsNullOrZero(pn.ProtocolloCEEIva))
            {
                if (!string.IsNullOrEmpty(pn.NumeroFEEstero))
                {
                    fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero = pn.NumeroFEEstero;
                }
                else
                {
                    fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero = pn.ProtocolloCEEIva.ToString();
                    if (!FunzioniNumeriche.IsNullOrZero(pn.ProtocolloCEEIvaBis))
                    {
                        fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero = fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero + "-" + pn.ProtocolloCEEIvaBis.Value.ToString();
                    }
                    fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero = fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero + "/" + pn.SezionaleIVA.ToString() + "/" + fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.TipoDocumento.ToString();
                }

            }
            else { fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero = pn.NumeroDocumento; }
            ClasseFE123.DatiDocumentiCorrelatiType[] fecollegate = new ClasseFE123.DatiDocumentiCorrelatiType[1];
            fecollegate[0] = new ClasseFE123.DatiDocumentiCorrelatiType();
            fecollegate[0].IdDocumento = pn.NumeroDocumento;
            fecollegate[0].Data = pn.DataDocumento.Value;
            fecollegate[0].DataSpecified = true;
            fe.FatturaElettronicaBody[0].DatiGenerali.DatiFattureCollegate = fecollegate;

        }

        /// <summary>
        /// Builds the invoice lines from one of two sources. With no FE detail rows, each VAT row
        /// of the entry becomes one line; otherwise each detail row becomes one line. The line
        /// array is sized to the source count, so every slot is filled.
        /// </summary>
        private void CorpoContabilita(ClasseFE122.FatturaElettronicaType fe, Primanota pn, ObservableCollection<Primanotadettagliofe> listafe)
        {
            // Corpo

            if (listafe == null || listafe.Count() == 0)
            {
                // An entry with no VAT rows produces an empty line array.
                int nricord = pn.ListaIva.Count();
                fe.FatturaElettronicaBody[0].DatiBeniServizi = new ClasseFE122.DatiBeniServiziType();
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee = new ClasseFE122.DettaglioLineeType[nricord];
                int j = 0;

                foreach (Primanotaiva riva in pn.ListaIva)
                {
                    // NumeroLinea is 1-based while the array index is 0-based, so the third VAT
                    // row is stored at index 2 with NumeroLinea "3".
                    int i = j + 1;
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[j] = new ClasseFE122.DettaglioLineeType();
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[j].NumeroLinea = i.ToString();
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[j].Descrizione = ctrDescrizione(pn.DescrizioneRegistrazione);
                    // A VAT-row line has quantity 1 in "PZ" and uses the registration description;
                    // unit price and total both equal the taxable amount times SegnoFe.
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[j].Quantita = 1.00000M;
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[j].QuantitaSpecified = true;
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[j].UnitaMisura = "PZ";
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[j].PrezzoUnitario = ImpostaValore(FunzioniNumeriche.ToDecimal((decimal?)riva.Imponibile * SegnoFe));
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[j].PrezzoTotale = ImpostaValore(FunzioniNumeriche.ToDecimal((decimal?)riva.Imponibile * SegnoFe));
                    // CodiceIvaRigo and AltriDatiMagazzino complete each line from the row's VAT
                    // code and the entry's registration date.
                    CodiceIvaRigo(fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[j], riva.CodiceIva);
                    AltriDatiMagazzino(fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[j], pn.DataRegistrazione, null, null);
                    j++;
                }
                // Returning here keeps the detail-row branch from rebuilding DatiBeniServizi.
                return;
            }

            // Righe da dettaglio fatturaelettronica
            int nrrighe = listafe.Count();
            fe.FatturaElettronicaBody[0].DatiBeniServizi = new ClasseFE122.DatiBeniServiziType();
            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee = new ClasseFE122.DettaglioLineeType[nrrighe];
            int i2 = 0;
            foreach (Primanotadettagliofe p in listafe)
            {
                int j2 = i2 + 1;
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[i2] = new ClasseFE122.DettaglioLineeType();
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[i2].NumeroLinea = j2.ToString();
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[i2].Descrizione = ctrDescrizione(p.Descrizione);
                // Detail rows keep their own quantity and unit of measure; only the prices are
                // multiplied by SegnoFe, so a -1 sign gives negative prices with a positive
                // quantity.
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[i2].Quantita = p.Quantita;
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[i2].QuantitaSpecified = true;
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[i2].UnitaMisura = p.UM;
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[i2].PrezzoUnitario = ImpostaValore(FunzioniNumeriche.ToDecimal(p.PrezzoUnitario * SegnoFe));
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[i2].PrezzoTotale = ImpostaValore(FunzioniNumeriche.ToDecimal(p.PrezzoTotale * SegnoFe));
                CodiceIvaRigo(fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[i2], p.CodiceIva);
                AltriDatiMagazzino(fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[i2], pn.DataRegistrazione, null, null);
                i2++;
            }
        }


    }
}
