/*
 * Handles incoming electronic-invoice receipts and checks quotas and company data before sending.
 * ScaricoRicevuta takes one receipt from the web service and its invoice row. It stores the
 * receipt or reuses the stored one, maps its type to a two-letter message code and copies the
 * receipt XML into a temp folder. It then reads a recipient code from that XML or from the
 * deserialized invoice, updates the invoice's delivery state, marks the receipt downloaded on the
 * portal, and saves both rows plus an attachment. LeggiUtilizzo refreshes Statistche and
 * Contatori, and both quota checks read Contatori, so it must be loaded before they run.
 * ControlloDatiAzienda reports every missing registry field of the current company in one pass.
 */
#pragma warning disable 1591

using System;
using System.Collections.ObjectModel;
using System.Data;
using System.IO;
using System.Linq;
using System.Windows;
using System.Xml;
using System.Xml.Serialization;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaContabilita;
using LibreriaHotel;
using LibreriaPaghe;
using LibreriaWS;
using OpenPop.Mime;
using FatturazioneElettronica.DataAccess;
using FatturazioneElettronica.Model;

namespace FatturazioneElettronica.VVModel
{
    /// <summary>
    /// Definizione del ViewModel di MainWindow.
    /// </summary>
    public partial class FatturazioneElettronicaVVM : ZENRELORModel
    {
        /// <summary>
        /// Scarico le ricevute che provengono dal servizio Web.
        /// </summary>
        /// <param name="tabellafe">Indica il file dal quale sono state generate le ricevute.</param>
        /// <param name="ricevuta">Recupero la ricevuta da scaricare.</param>
        private void ScaricoRicevuta(Tabellafe tabellafe, DatiRicevuta ricevuta)
        {
            // With a null invoice row nothing happens: no receipt row is saved and nothing is
            // marked downloaded on the portal.
            if (tabellafe != null)
            {
                //Creo un flag per vedere se devo bloccare la consegna.
                var swblocco = false;

                //Trovo i dati dell'anagrafica.
                var datiAnagrafici = provider.GetAnagrafica(tabellafe.IdAnagrafica.Value);
                // swblocco is raised when FECodiceUfficioPA is exactly 6 characters long. In the
                // RC and MC paths below it forces swConsegna back to false even when a delivery is
                // confirmed.
                if (!string.IsNullOrEmpty(datiAnagrafici.FECodiceUfficioPA) && datiAnagrafici.FECodiceUfficioPA.Length == 6) swblocco = true;

                //Recupero l'eventuale ultimo documento scaricato.
                ObservableCollection<Tabellafericevute> lstTabellafericevute = provider.GetRicevute(tabellafe.Id);

                // TempDataScarico is the newest DataScarico among receipts already stored, read
                // before the incoming receipt is added. It is later compared with the incoming
                // date so that an older receipt arriving late does not overwrite the delivery
                // state. Example: stored newest 10:00, incoming 09:00, so swConsegna and
                // StatoConsegna are left untouched.
                DateTime? TempDataScarico = null;
                // With no stored receipts TempDataScarico stays null, and any incoming receipt
                // then counts as the newest.
                if (lstTabellafericevute != null && lstTabellafericevute.Count() != 0)
                    TempDataScarico = lstTabellafericevute.OrderByDescending(x => x.DataScarico).First().DataScarico;

                //recupero la ricevuta.
                Tabellafericevute RicevuteFe = new Tabellafericevute();

                //Controllo se la ricevuta non mi esiste.
                if (lstTabellafericevute.FirstOrDefault(x => x.ReceiptGuid == ricevuta.IdRicevuta) == null)
                {
                    //Scarico la ricevuta
                    RicevuteFe = new Tabellafericevute();
                    // A new row is built only when no stored receipt has the same ReceiptGuid. For
                    // a duplicate, the stored row keeps its date and reason, and only
                    // TipoMessaggio and NomeFile are reassigned below.
                    RicevuteFe.IdTabellaFe = tabellafe.Id;
                    RicevuteFe.ReceiptGuid = ricevuta.IdRicevuta;
                    RicevuteFe.DataScarico = Convert.ToDateTime(ricevuta.DataScarico);
                    RicevuteFe.ResultOrRejectReason = ricevuta.MotivoRifiuto;
                    // When the service gives no reject reason, the receipt type text is stored
                    // instead, so the column holds either the reason or the type.
                    if (string.IsNullOrEmpty(RicevuteFe.ResultOrRejectReason)) RicevuteFe.ResultOrRejectReason = ricevuta.TipoRicevuta;
                    // The new row goes into the list so that Contatore below counts it when
                    // numbering the file name.
                    lstTabellafericevute.Add(RicevuteFe);
                }
                else
                {
                    //Recupero la ricevuta.
                    RicevuteFe = lstTabellafericevute.FirstOrDefault(x => x.ReceiptGuid == ricevuta.IdRicevuta);
                }

                //Modifico la ricevevuta che devo scaricare.
                if (ricevuta.TipoRicevuta != null)
                {
                    // Matching ignores case through ToLower but otherwise needs the exact text,
                    // and any unknown text becomes "IN". When TipoRicevuta is null, TipoMessaggio
                    // keeps its previous value, which is null for a new row.
                    switch (ricevuta.TipoRicevuta.ToLower())
                    {
                        case "scartata":    //Singola Notifica
                            RicevuteFe.TipoMessaggio = "NS";
                            break;
                        case "consegnata al destinatario":  //Ricevuta di consegna
                            RicevuteFe.TipoMessaggio = "RC";
                            // A delivery receipt marks the invoice delivered only if it is not
                            // older than the newest stored receipt. swblocco still overrides it to
                            // false.
                            if ((TempDataScarico == null) || (TempDataScarico <= RicevuteFe.DataScarico))
                            {
                                tabellafe.swConsegna = true;
                                if (swblocco) tabellafe.swConsegna = false;
                            }
                            break;
                        case "mancata consegna":    //Mancata consegna
                            RicevuteFe.TipoMessaggio = "MC";
                            break;
                        case "accettata dal destinatario":   //Accettazione
                            RicevuteFe.TipoMessaggio = "AD";
                            break;
                        case "decorrenza termini":   //Decorrenza termini
                            RicevuteFe.TipoMessaggio = "DT";
                            break;
                        case "rifiutata dal destinatario":  //Notifica esito negativo
                            RicevuteFe.TipoMessaggio = "NE";
                            break;
                        case "impossibilita' di recapito":  //Attestazione di trasmissione
                            RicevuteFe.TipoMessaggio = "AT";
                            break;
                        default:
                            RicevuteFe.TipoMessaggio = "IN";
                            break;
                    }
                }

                // This lookup compares the description case-sensitively, unlike the switch above.
                // States whose Sottotipo is "S" append one line to ElencoMovimenti, which
                // accumulates across calls in the form "Documento nr. 15 del <date> - <name> -
                // <reason>".
                Tabelle TempSottotipo = lstDocumentStates.FirstOrDefault(x => x.Descrizione == ricevuta.TipoRicevuta);
                if (TempSottotipo != null && TempSottotipo.Sottotipo == "S")
                {
                    string Ragsoc = string.Empty;
                    // CliforFE is a shared field and is overwritten here. When no supplier or
                    // customer matches, the company name is taken from ListaAnagrafica instead.
                    CliforFE = ListaClifor.FirstOrDefault(x => x.IdAnagrafica == tabellafe.IdAnagrafica);
                    if (CliforFE == null)
                    {
                        var TempAnagrafica = ListaAnagrafica.FirstOrDefault(x => x.Id == tabellafe.IdAnagrafica);
                        Ragsoc = TempAnagrafica.RagionprineVane;
                    }
                    else
                    {
                        Ragsoc = CliforFE.DatiAnagrafici.RagionprineVane;
                    }
                    ElencoMovimenti = ElencoMovimenti
                        + "Documento nr. " + tabellafe.NumeroDocumento.Trim() + " del "
                        + tabellafe.DataDocumento.ToShortDateString() + " - " + Ragsoc + " - " + ricevuta.MotivoRifiuto + Environment.NewLine;
                }

                //Rinomino il file.
                int Contatore = lstTabellafericevute.Count() + 1;
                // Contatore is the list count plus one, and for a new receipt the count already
                // includes it. Example: 2 stored plus 1 added gives Count 3, Contatore 4, and a
                // name like "<NomeFile>_RC_004". A reused receipt gets the count of stored rows
                // plus one.
                RicevuteFe.NomeFile = tabellafe.NomeFile + "_" +
                    RicevuteFe.TipoMessaggio + "_" + Contatore.ToString("000");

                //Leggo il file Xml generato dal programma.
                string percorsoXml = CreaPercorsoXML(tabellafe);

                //Leggo il Json.
                string testo = provider.LeggiJson(tabellafe.Id);

                //Carico la classe per lettura dati.
                DeserializeFE(percorsoXml, testo, tabellafe.Versione, tabellafe.TipoDocumento);

                //Scarico il documento nella cartella Temp.
                string Percorso = FormazioneDirectory() + "\\" + RicevuteFe.NomeFile + ".xml";

                //*** INIZIO PARTE PER VERIFICA FATTURA AGENZIA DELLE ENTRATE ***
                if (string.IsNullOrEmpty(ricevuta.NomeFile))
                {
                    // When the receipt carries no file name, non-"EI" portals download it with
                    // DownloadRicevute into mail\attachments and keep the returned name. "EI"
                    // reuses the name just generated.
                    if (FEAnno.Portale != "EI")
                    {
                        string Percorso3 = CartellaTemp("mail\\attachments\\");
                        ricevuta.NomeFile = DownloadRicevute(FEAnno.Portale, FEAnno.Username, FEAnno.PasswordSito, FEAnno.CodiceAzienda, ricevuta.IdRicevuta, Percorso3, swInvioTest);
                    }
                    else
                    {
                        ricevuta.NomeFile = RicevuteFe.NomeFile;
                    }
                }

                //Carico il documento scaricato in quello generato da Vivere Verde.
                if (FEAnno.Portale != "EI")
                {
                    string Percorso2 = CartellaTemp("mail\\attachments\\");
                    // The source is the receipt name plus ".xml" in mail\attachments, copied over
                    // Percorso with overwrite enabled.
                    File.Copy(Percorso2 + ricevuta.NomeFile + ".xml", Percorso, true);
                }
                else
                {
                    string Percorso2 = CartellaTemp("RFA\\");
                    var NumFatt = tabellafe.NumeroDocumento.Trim();
                    var DataFatt = tabellafe.DataDocumento;
                    // For documents from accounting ("C"), the folder uses the foreign invoice
                    // number from the accounting entry when that entry exists (Id not 0). Its date
                    // is used only when it is neither null nor zero.
                    if (FEAnno.Portale == "EI" && tabellafe.Provenienza == "C")
                    {
                        var rPN = MovimentiContabili.GetPN(tabellafe.IdProvenienza);
                        if (rPN.Id != 0)
                        {
                            NumFatt = rPN.NumeroFEEstero;
                            if (!FunzioniNumeriche.IsNullOrZero(rPN.DataFEEstero))
                            {
                                DataFatt = rPN.DataFEEstero.Value;
                            }
                        }
                    }
                    // For "EI" the source folder is "Attiva_" + yyyyMMdd + "_" + cleaned number,
                    // and the file name is taken as is with no ".xml" appended. Example: number
                    // "12/A B" becomes "12-A-B". A backslash becomes " - ", and Trim affects only
                    // the ends.
                    File.Copy(Percorso2 + "Attiva_" + DataFatt.Year.ToString("0000") +
                        DataFatt.Month.ToString("00") + DataFatt.Day.ToString("00") +
                        "_" + NumFatt.Replace(" ", "-").Replace("/", "-").Replace("\\", " - ").Trim() +
                        "\\" + ricevuta.NomeFile, Percorso, true);
                }
                //*** FINE PARTE PER VERIFICA FATTURA AGENZIA DELLE ENTRATE ***

                //Inizializzo una flag.
                string CodDesti = null;

                // If the copied file is missing, CodDesti stays null, so the SI/NS codes below are
                // not set. The receipt is still marked downloaded and saved.
                if (File.Exists(Percorso))
                {
                    //Apro il documento appena scaricato.
                    XmlDataDocument xmldoc = new XmlDataDocument();
                    // With a null resolver, external resources referenced by the receipt XML are
                    // not fetched during Load.
                    xmldoc.XmlResolver = null;
                    XmlNodeList node;
                    // The read stream stays open for every node lookup below and is closed at the
                    // end of this block.
                    FileStream fs = new FileStream(Percorso, FileMode.Open, FileAccess.Read);
                    xmldoc.Load(fs);

                    // For a missed delivery, CodDesti takes the text of the first Descrizione
                    // element rather than a code. The MC case below compares it with two known
                    // messages.
                    if (RicevuteFe.TipoMessaggio == "MC")
                    {
                        //Trovo il codice destinatario.
                        node = xmldoc.GetElementsByTagName("Descrizione");
                        CodDesti = node[0].ChildNodes.Item(0).InnerText.Trim();
                    }

                    //Trasformo la ricevuta in forma completa.
                    if (RicevuteFe.TipoMessaggio == "NS")
                    {
                        // For a discard, the code comes from the header of the invoice
                        // deserialized above, picked by format and version. An unknown combination
                        // or a null import object leaves CodDesti as it was.
                        switch (FormatoXml)
                        {
                            case "ORD":
                                switch (VersioneXml)
                                {
                                    case "v1.2":
                                        if (Fe12Import != null) CodDesti = Fe12Import.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario;
                                        break;
                                    case "v1.2.1":
                                        if (Fe121Import != null) CodDesti = Fe121Import.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario;
                                        break;
                                    case "v1.2.2":
                                        if (Fe122Import != null) CodDesti = Fe122Import.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario;
                                        break;
                                    case "v1.2.3":
                                        if (Fe123Import != null) CodDesti = Fe123Import.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario;
                                        break;
                                }
                                break;
                            case "SEM":
                                switch (VersioneXml)
                                {
                                    case "v1.0":
                                        if (Fes10Import != null) CodDesti = Fes10Import.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario;
                                        break;
                                    case "v1.0.1":
                                        if (Fes101Import != null) CodDesti = Fes101Import.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario;
                                        break;
                                    case "v1.0.2":
                                        if (Fes102Import != null) CodDesti = Fes102Import.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario;
                                        break;
                                }
                                break;
                        }
                    }

                    //Trasformo la ricevuta in forma completa.
                    if (RicevuteFe.TipoMessaggio == "RC")
                    {
                        //Trovo il codice destinatario.
                        node = xmldoc.GetElementsByTagName("Codice");
                        // For a delivery receipt, the first Codice element gives the recipient
                        // code.
                        if (node.Count != 0)
                        {
                            CodDesti = node[0].ChildNodes.Item(0).InnerText.Trim();

                            // "0000000" together with the registered-channel description is
                            // replaced by the recipient code declared in the invoice header.
                            if (CodDesti == "0000000")
                            {
                                //Controllo se è una PEC.
                                node = xmldoc.GetElementsByTagName("Descrizione");
                                string Desc = node[0].ChildNodes.Item(0).InnerText.Trim();
                                if (Desc == "Trasmesso su canale registrato dal cessionario/committente")
                                {
                                    switch (FormatoXml)
                                    {
                                        case "ORD":
                                            switch (VersioneXml)
                                            {
                                                case "v1.2":
                                                    if (Fe12Import != null) CodDesti = Fe12Import.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario;
                                                    break;
                                                case "v1.2.1":
                                                    if (Fe121Import != null) CodDesti = Fe121Import.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario;
                                                    break;
                                                case "v1.2.2":
                                                    if (Fe122Import != null) CodDesti = Fe122Import.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario;
                                                    break;
                                                case "v1.2.3":
                                                    if (Fe123Import != null) CodDesti = Fe123Import.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario;
                                                    break;
                                            }
                                            break;
                                        case "SEM":
                                            switch (VersioneXml)
                                            {
                                                case "v1.0":
                                                    if (Fes10Import != null) CodDesti = Fes10Import.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario;
                                                    break;
                                                case "v1.0.1":
                                                    if (Fes101Import != null) CodDesti = Fes101Import.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario;
                                                    break;
                                                case "v1.0.2":
                                                    if (Fes102Import != null) CodDesti = Fes102Import.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario;
                                                    break;
                                            }
                                            break;
                                    }
                                }
                            }
                        }
                        else
                        {
                            //Controllo se è una ricevuta implicita di evbetec.
                            node = xmldoc.GetElementsByTagName("Descrizione");
                            // With no Codice element, the invoice header code is used when the
                            // first Descrizione holds that specific note or when there is no
                            // Descrizione at all. Any other description leaves CodDesti null.
                            if (node.Count != 0)
                            {
                                string Nota = node[0].ChildNodes.Item(0).InnerText.Trim();
                                if (Nota == "RICEVUTA EVBETEC PER MANCANZA RICEZIONE DA SDI")
                                {
                                    switch (FormatoXml)
                                    {
                                        case "ORD":
                                            switch (VersioneXml)
                                            {
                                                case "v1.2":
                                                    if (Fe12Import != null) CodDesti = Fe12Import.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario;
                                                    break;
                                                case "v1.2.1":
                                                    if (Fe121Import != null) CodDesti = Fe121Import.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario;
                                                    break;
                                                case "v1.2.2":
                                                    if (Fe122Import != null) CodDesti = Fe122Import.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario;
                                                    break;
                                                case "v1.2.3":
                                                    if (Fe123Import != null) CodDesti = Fe123Import.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario;
                                                    break;
                                            }
                                            break;
                                        case "SEM":
                                            switch (VersioneXml)
                                            {
                                                case "v1.0":
                                                    if (Fes10Import != null) CodDesti = Fes10Import.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario;
                                                    break;
                                                case "v1.0.1":
                                                    if (Fes101Import != null) CodDesti = Fes101Import.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario;
                                                    break;
                                                case "v1.0.2":
                                                    if (Fes102Import != null) CodDesti = Fes102Import.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario;
                                                    break;
                                            }
                                            break;
                                    }
                                }
                            }
                            else
                            {
                                switch (FormatoXml)
                                {
                                    case "ORD":
                                        switch (VersioneXml)
                                        {
                                            case "v1.2":
                                                if (Fe12Import != null) CodDesti = Fe12Import.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario;
                                                break;
                                            case "v1.2.1":
                                                if (Fe121Import != null) CodDesti = Fe121Import.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario;
                                                break;
                                            case "v1.2.2":
                                                if (Fe122Import != null) CodDesti = Fe122Import.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario;
                                                break;
                                            case "v1.2.3":
                                                if (Fe123Import != null) CodDesti = Fe123Import.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario;
                                                break;
                                        }
                                        break;
                                    case "SEM":
                                        switch (VersioneXml)
                                        {
                                            case "v1.0":
                                                if (Fes10Import != null) CodDesti = Fes10Import.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario;
                                                break;
                                            case "v1.0.1":
                                                if (Fes101Import != null) CodDesti = Fes101Import.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario;
                                                break;
                                            case "v1.0.2":
                                                if (Fes102Import != null) CodDesti = Fes102Import.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario;
                                                break;
                                        }
                                        break;
                                }
                            }
                        }
                    }

                    // Closing here releases the receipt file before it is handed to CreaAllegato
                    // at the end.
                    fs.Close();
                }

                //Gestisco lo stato di consegna.
                if ((TempDataScarico == null) || (TempDataScarico <= RicevuteFe.DataScarico))
                {
                    // Example: RC with CodDesti "ABC1234" gives "SI(ABC1234)". NS gives
                    // "NS(ABC1234)", which the NS case below may still replace.
                    if (RicevuteFe != null && RicevuteFe.TipoMessaggio == "RC" && CodDesti != null)
                        tabellafe.StatoConsegna = "SI(" + CodDesti.Trim() + ")";
                    if (RicevuteFe != null && RicevuteFe.TipoMessaggio == "NS" && CodDesti != null)
                        tabellafe.StatoConsegna = "NS(" + CodDesti.Trim() + ")";

                    // The detailed mapping runs only while swConsegna is false. That includes
                    // delivery receipts blocked by swblocco, which fall to the default branch.
                    if (!tabellafe.swConsegna)
                    {
                        if (RicevuteFe != null)
                        {
                            switch (RicevuteFe.TipoMessaggio)
                            {
                                // MC first stores just "MC". Two exact portal messages then turn
                                // it into "SI(0000000)" or "MC(0000000)" with delivery set, again
                                // subject to swblocco.
                                case "MC":
                                    tabellafe.StatoConsegna = RicevuteFe.TipoMessaggio;
                                    if (CodDesti != null)
                                    {
                                        if (CodDesti == "La fattura è disponibile in consultazione nell'area riservata a partire dalla 'Data Messa a Disposizione'. Non è stato possibile recapitare la fattura/e al destinatario per indisponibilità dell'indirizzo telematico di ricezione o perché tale indirizzo non è stato indicato in fattura (Codice Destinatario: 0000000).")
                                        {
                                            tabellafe.StatoConsegna = "SI(0000000)";
                                            tabellafe.swConsegna = true;
                                            if (swblocco) tabellafe.swConsegna = false;
                                        }
                                        if (CodDesti == "Reinviata da SDI via SFTP - La fattura è disponibile in consultazione nell'area riservata a partire dalla 'Data Messa a Disposizione'. Non è stato possibile recapitare la fattura/e al destinatario per indisponibilità dell'indirizzo telematico di ricezione o perché tale indirizzo non è stato indicato in fattura (Codice Destinatario: 0000000).")
                                        {
                                            tabellafe.StatoConsegna = "MC(0000000)";
                                            tabellafe.swConsegna = true;
                                            if (swblocco) tabellafe.swConsegna = false;
                                        }
                                    }
                                    break;
                                case "AD":
                                    // Substring(2) keeps everything after the first two
                                    // characters. Example: "SI(ABC1234)" becomes "AD(ABC1234)".
                                    // StatoConsegna must already hold at least two characters. AD
                                    // and DT set swConsegna without consulting swblocco.
                                    tabellafe.StatoConsegna = "AD" + tabellafe.StatoConsegna.Substring(2);
                                    tabellafe.swConsegna = true;
                                    break;
                                case "NE":
                                    tabellafe.StatoConsegna = "NE" + tabellafe.StatoConsegna.Substring(2);
                                    // Rejection and impossible delivery clear swConsegna, so later
                                    // receipts for this invoice go through this mapping again.
                                    tabellafe.swConsegna = false;
                                    break;
                                case "DT":
                                    tabellafe.StatoConsegna = "DT" + tabellafe.StatoConsegna.Substring(2);
                                    tabellafe.swConsegna = true;
                                    break;
                                case "AT":
                                    tabellafe.StatoConsegna = "AT" + tabellafe.StatoConsegna.Substring(2);
                                    tabellafe.swConsegna = false;
                                    break;
                                case "NS":
                                    // A discard dated before DataOraInvio replaces the state with
                                    // "NS(Reinviata)", overriding any "NS(code)" set above.
                                    if (RicevuteFe.DataScarico < tabellafe.DataOraInvio) tabellafe.StatoConsegna = "NS(Reinviata)";
                                    break;
                                default:
                                    // Unlike the other cases, this writes EsitoConsegna, not
                                    // StatoConsegna. It also catches "RC" receipts kept at false
                                    // by swblocco.
                                    tabellafe.EsitoConsegna = "IN";
                                    break;
                            }
                        }
                    }
                }

                //Aggiorno l'api e lo scarico.
                AcquistoScaricato(FEAnno.Portale, FEAnno.Username, FEAnno.PasswordSito, FEAnno.CodiceAzienda, false, RicevuteFe.ReceiptGuid, "1");
                // The receipt is flagged downloaded right after the portal acknowledgement. The
                // invoice row is saved before the receipt row, and the attachment comes last,
                // using RicevuteFe.Id after AggiornaRicevute.
                RicevuteFe.swScaricato = true;

                //Salvo i dati nel database SQL.
                provider.AggiornaTabellaFE(tabellafe);
                provider.AggiornaRicevute(RicevuteFe);

                //Carico l'allegato.
                CreaAllegato("FERC", RicevuteFe.Id, "", Percorso);
            }
        }

        /// <summary>
        /// Leggo l'utilizzo aggiornato della fatture elettroniche.
        /// </summary>
        internal bool LeggiUtilizzo()
        {
            // The method has no failure path and returns true in every case.
            var Ritorno = true;

            // Statistche is reset first. The portal is queried only when swSoloXml is null or
            // false, so XML-only years keep empty statistics.
            Statistche = new StatisticheFE();
            //Aggiorno l'utilizzo scelto.
            if (FEAnno.swSoloXml == null || FEAnno.swSoloXml == false)
                Statistche = DocumentiDisponibili(FEAnno.Portale, FEAnno.Username, FEAnno.PasswordSito, FEAnno.CodiceAzienda, AziendaCorrente.DatiAnagrafici.PartitaIva, swInvioTest, FEAnno.Esercizio);

            // From 2022 the purchased count comes from FEAnno.NumeroDocumenti instead of the
            // portal. XML-only years and 2024 also drop the portal figures before the residue is
            // computed. Example: 500 purchased and 120 used leaves 380.
            if (FEAnno.Esercizio >= 2022)
            {
                // Here DocumentiUtilizzati is whatever a fresh StatisticheFE holds, so the residue
                // below is computed from that value.
                if (FEAnno.swSoloXml == true || FEAnno.Esercizio == 2024) Statistche = new StatisticheFE();
                Statistche.DocumentiAcquistati = FEAnno.NumeroDocumenti;
                Statistche.DocumentiResidui = Statistche.DocumentiAcquistati - Statistche.DocumentiUtilizzati;
            }

            //Leggo i Contatori.
            Contatori = provider.Contatori(AziendaCorrente.Id, FEAnno.Esercizio, FEAnno.NumeroDocumenti, FEAnno.swSoloXml);

            // Contatori is loaded just above, and both quota checks depend on it.
            return Ritorno;
        }

        /// <summary>
        /// Controllo se i documenti possono essere inviati.
        /// </summary>
        private bool ControlloNumeroDocumenti()
        {
            bool Ritorno = true;
            // Sending is blocked when CtrCollegaPortale returns true for FE and FEAnno, no
            // documents remain, and no adjustment (swconguaglio) is active. Only this branch sets
            // swBloccoInvio.
            if (CtrCollegaPortale(FE, FEAnno, true) && Contatori.Disponibili == 0 && FEAnno.swconguaglio == false)
            {
                MessageBox.Show("Superato numero massimo creazione fatture elettroniche." + Environment.NewLine +
                    "Contattare l'amministrazione della ZENRELOR", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                Ritorno = false;
                swBloccoInvio = true;
            }
            else
            {
                // The DisponibiliZENRELOR limit is checked only when the first condition fails as
                // a whole. It returns false but leaves swBloccoInvio unchanged.
                if (Contatori.DisponibiliZENRELOR == 0 && FEAnno.swconguaglio == false)
                {
                    MessageBox.Show("(ZENRELOR)Superato numero massimo creazione fatture elettroniche." + Environment.NewLine +
                    "Contattare l'amministrazione della ZENRELOR", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                    Ritorno = false;
                }
            }
            return Ritorno;
        }

        /// <summary>
        /// Controllo se i documenti sono in esaurimento.
        /// </summary>
        private void ControlloNumeroDocumenti5()
        {
            // The warning appears only strictly between 0 and Disponibili5. Example: with
            // Disponibili5 = 10, 4 remaining warns, while 0 does not because
            // ControlloNumeroDocumenti blocks that case.
            if (CtrCollegaPortale(FE, FEAnno, true) && Contatori.Disponibili > 0 && Contatori.Disponibili < Contatori.Disponibili5 && FEAnno.swconguaglio == false)
            {
                MessageBox.Show("ATTENZIONE!!!! Fatture elettroniche in esaurimento" + Environment.NewLine +
                    "Contattare quanto prima l'amministrazione della ZENRELOR", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
            }
            else
            {
                // The same threshold applies to DisponibiliZENRELOR when the portal branch does
                // not apply.
                if (Contatori.DisponibiliZENRELOR > 0 && Contatori.DisponibiliZENRELOR < Contatori.Disponibili5 && FEAnno.swconguaglio == false)
                {
                    MessageBox.Show("ATTENZIONE!!!! Fatture elettroniche in esaurimento" + Environment.NewLine +
                        "Contattare quanto prima l'amministrazione della ZENRELOR", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                }
            }
        }

        /// <summary>
        /// Controllo i dati dell'azienda.
        /// </summary>
        private bool ControlloDatiAzienda()
        {
            bool Ritorno = true;
            // Only subject types 02 to 06 need the registry data. Each missing field shows bridator own
            // message instead of stopping at the first one, so the user sees every gap at once.
            if (AziendaCorrente.DatiAnagrafici.TipoSoggetto == "02" ||
            AziendaCorrente.DatiAnagrafici.TipoSoggetto == "03" ||
            AziendaCorrente.DatiAnagrafici.TipoSoggetto == "04" ||
            AziendaCorrente.DatiAnagrafici.TipoSoggetto == "05" ||
            AziendaCorrente.DatiAnagrafici.TipoSoggetto == "06")
            {
                // Each check shows its own error and only clears Ritorno, so all missing fields
                // are reported in one pass.
                if (string.IsNullOrEmpty(AziendaCorrente.CameraCommercio))
                {
                    MessageBox.Show("Manca provincia camera di commercio sull' azienda " + AziendaCorrente.DatiAnagrafici.RagionprineVane, InfoGlobali.TitoloMessaggio,
                        MessageBoxButton.OK, MessageBoxImage.Error);
                    Ritorno = false;
                }
                if (string.IsNullOrEmpty(AziendaCorrente.NumeroIscrizioneRegistro))
                {
                    MessageBox.Show("Manca numero di repertorio con il quale la società è iscritta nel Registro delle Imprese sull' azienda " + AziendaCorrente.DatiAnagrafici.RagionprineVane, InfoGlobali.TitoloMessaggio,
                        MessageBoxButton.OK, MessageBoxImage.Error);
                    Ritorno = false;
                }
                // Share capital is required only for subject type "06". A null or zero amount
                // counts as missing.
                if (FunzioniNumeriche.IsNullOrZero(AziendaCorrente.CapitalprineVane) && AziendaCorrente.DatiAnagrafici.TipoSoggetto == "06")
                {
                    MessageBox.Show("Manca capitale sociale sull' azienda " + AziendaCorrente.DatiAnagrafici.RagionprineVane, InfoGlobali.TitoloMessaggio,
                        MessageBoxButton.OK, MessageBoxImage.Error);
                    Ritorno = false;
                }
            }
            // True only when no message was shown, including for every subject type outside 02 to
            // 06.
            return Ritorno;
        }

    }

}
#pragma warning restore 1591
