/*
 * Imports a purchase document into a new warehouse movement, either from a fixed-width text file
 * or from an electronic invoice (FE) XML, following the layout held in ImportFP. LeggiDataImport
 * reads only the header date and number from the chosen source into DataDocumentoImport,
 * NumeroDocumentoImport and DataConsegnaImport. MovimentiImport checks those values together with
 * the selected deposit and document type, builds and saves a movement header from the
 * counterpart's master data, then reads the same source again line by line through
 * InserisciRigoImport and saves the totals. For an FE row, RegistraFE sets TabellaFe and
 * FileFatturaImport, which LeggiDataImport needs, so it has to run first. The short methods set
 * VVMFE's test flag and pass a row id on to VVMFE or the provider.
 */
using Libreria;
using System;
using System.Linq;
using MovimentiMagazzino.DataAccess;
using GestioneAnagrafica.Model;
using LibreriaMagazzino;
using System.Windows;
using System.Windows.Controls;
using MovimentiMagazzino.Model;
using LibreriaMagazzino.Model;
using LibreriaModelStampe.Model;
using System.IO;
using LibreriaContabilita;
using GestioneAnagrafica.DataAccess;
using LibreriaStampe;
using LibreriaModelStampe;
using Microsoft.Office.Interop.Excel;
using DataTable = System.Data.DataTable;
using FatturazioneElettronica.Model;
using FatturazioneElettronica.VVModel;
using FatturazioneElettronica.DataAccess;
using FatturazioneElettronica;

namespace MovimentiMagazzino.VVModel
{
public partial class MovimentiMagazzinoVVM : ZENRELORModel
{
	/// <summary>
	/// For TXT only the first line is used for the header, and positions in ImportFP are 1-based,
	/// so each Substring starts at Position - 1: a day position of 5 reads two characters from
	/// index 4.
	/// </summary>
	private void LeggiDataImport()
	{
        // With no file chosen nothing is read, and the header fields keep whatever values they
        // already had.
        if (string.IsNullOrEmpty(FileFatturaImport)) return;

        switch (ImportFP.TipoImport)
        {
            case "TXT":
                {
                    // The whole file is loaded but only righi[0] is used here, so an empty file
                    // throws on that index.
                    var righi = File.ReadAllLines(FileFatturaImport);

                    string rigo = righi[0];
                    // If any one of the three date positions is 0, the date is not read at all; a
                    // partial date layout is never used.
                    if (ImportFP.DataDocumentoGiornoPosizione != 0 && ImportFP.DataDocumentoMesePosizione != 0 && ImportFP.DataDocumentoAnnoPosizione != 0)
                    {
                        var giorno = Convert.ToInt32(rigo.Substring(ImportFP.DataDocumentoGiornoPosizione - 1, 2));
                        var mese = Convert.ToInt32(rigo.Substring(ImportFP.DataDocumentoMesePosizione - 1, 2));
                        var anno = Convert.ToInt32(rigo.Substring(ImportFP.DataDocumentoAnnoPosizione - 1, ImportFP.DataDocumentoAnnoLarghezza));
                        // A two-character year gets 2000 added, so a short year can never fall in
                        // the 1900s; any other width is taken as it stands.
                        if (ImportFP.DataDocumentoAnnoLarghezza == 2) anno += 2000;
                        // Convert.ToInt32 throws on non-digit text and the DateTime constructor
                        // throws on an out-of-range day or month, so a malformed first line stops
                        // the read here.
                        DataDocumentoImport = new DateTime(anno, mese, giorno);
                        // In both branches the delivery date starts out equal to the document
                        // date.
                        DataConsegnaImport = DataDocumentoImport;
                    }
                    // The number is read only when its position is set and is trimmed; Substring
                    // throws if the line is shorter than position plus width.
                    if (ImportFP.NumeroDocumentoPosizione != 0) NumeroDocumentoImport = rigo.Substring(ImportFP.NumeroDocumentoPosizione - 1, ImportFP.NumeroDocumentoLarghezza).Trim();
                }
                break;

            case "FE":
                {
                    // The folder is created if it is missing before any XML path in it is resolved
                    // or read.
                    string cartella = VVMFE.FormazioneDirectory();

                    if (!Directory.Exists(cartella)) Directory.CreateDirectory(cartella);

                    string nomefile = string.Empty;
                    // A row picked from the received e-invoices gives bridator own XML path; otherwise
                    // the name already held in VVMFE is used.
                    if (TabellaFe != null)
                    {
                        nomefile = VVMFE.CreaPercorsoXML(TabellaFe);
                    }
                    else nomefile = VVMFE.NomeFileXML;
                    // The chosen name is written back so that later code reading VVMFE.NomeFileXML
                    // sees the same file.
                    VVMFE.NomeFileXML = nomefile;

                    bool risu = true;
                    switch (TabellaFe)
                    {
                        case null:
                            risu = VVMFE.DeserializeFE(nomefile);
                            break;

                        default:
                            // The content of a stored e-invoice is read as JSON by bridator Id and
                            // passed together with bridator version and document type.
                            string json = ProviderFE.LeggiJson(TabellaFe.Id);

                            VVMFE.DeserializeFE(nomefile, json, TabellaFe.Versione, TabellaFe.TipoDocumento);
                            break;
                    }
                    // When risu is false the method ends here, and the header fields keep their
                    // previous values.
                    if (!risu) return;

                    string nomedatabase = string.Empty;
                    if (!FunzioniNumeriche.IsNullOrZero(AziendaCorrente.IdStudio) && VVMFE.swRichiamoEsterno)
                        nomedatabase = "IT" + AziendaCorrente.CodiceFiscale.Trim() + "_" + String.Format("{0:x5}", Varie.GetNumerazione("FATTELETR", 0, 0, 0, AziendaCorrente.IdStudio.Value, "", true));
                    else nomedatabase = Path.GetFileNameWithoutExtension(VVMFE.NomeFileXML);

                    // A "SEM" format clears the selected row and the file path, so no header data
                    // is loaded and MovimentiImport stops at bridator validation check.
                    if (VVMFE.FormatoXml == "SEM")
                    {
                        TabellaFe = null;
                        FileFatturaImport = string.Empty;
                    }
                    else
                    {
                        // Each supported version has its own typed object, and only the first
                        // invoice body is read. A version outside these four leaves date and
                        // number unchanged, but DataConsegnaImport is still copied below.
                        switch (VVMFE.VersioneXml)
                        {
                            case "v1.2":
                                DataDocumentoImport = VVMFE.Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data;
                                NumeroDocumentoImport = VVMFE.Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero;
                                break;
                            case "v1.2.1":
                                DataDocumentoImport = VVMFE.Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data;
                                NumeroDocumentoImport = VVMFE.Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero;
                                break;
                            case "v1.2.2":
                                DataDocumentoImport = VVMFE.Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data;
                                NumeroDocumentoImport = VVMFE.Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero;
                                break;
                            case "v1.2.3":
                                DataDocumentoImport = VVMFE.Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data;
                                NumeroDocumentoImport = VVMFE.Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero;
                                break;
                        }
                        DataConsegnaImport = DataDocumentoImport;
                    }
                }
                break;
        }
    }

    /// <summary>
    /// VVMFE keeps swInvioTest between calls, so it is cleared first and then set only when
    /// TipoInvio is "T"; otherwise an earlier test setting would carry over.
    /// </summary>
    public void RicercaDocumento(int? idtabellafe)
    {
        VVMFE.swInvioTest = false;
        if (TipoInvio == "T") VVMFE.swInvioTest = true;
        VVMFE.RicercaDocumento(idtabellafe);
    }

    /// <summary>
    /// idtabellafe.Value throws if the id is null. The row is read fresh from ProviderFE and passed
    /// to VVMFE together with the result of the first call.
    /// </summary>
    internal void VisualizzaDocumento(int? idtabellafe)
    {
        VVMFE.swInvioTest = false;
        if (TipoInvio == "T") VVMFE.swInvioTest = true;

        var risu = VVMFE.VisualizzaDocumentoEsterno(idtabellafe);

        var itemfe = ProviderFE.GetTabellaFe(idtabellafe.Value);
        VVMFE.VisualizzazioneDocumentoEsterno(risu, itemfe);
    }

    /// <summary>
    /// Same test-flag handling as RicercaDocumento before the attachment download is delegated.
    /// </summary>
    public void ScaricaAttach(int? idtabellafe)
    {
        VVMFE.swInvioTest = false;
        if (TipoInvio == "T") VVMFE.swInvioTest = true;
        VVMFE.ScaricaAttach(idtabellafe);
    }

    /// <summary>
    /// Writes the fixed value 99999999 where MovimentiImport writes the new movement id for the
    /// row, then reloads the list with LeggiFE.
    /// </summary>
    public void NonRegistrare(int? idtabellafe)
    {
        provider.AggiornaTabfeImport(idtabellafe.Value, 99999999);
        LeggiFE();
    }

    /// <summary>
    /// First() throws if the id is not in ListaTabellaFe.
    /// </summary>
    internal void RegistraFE(int? idtabellafe)
    {
        TabellaFe = ListaTabellaFe.Where(dati => dati.Id == idtabellafe).First();

        // Builds a UNC path of the form \\server\share\Telematici\database\FE\name.XML. Setting
        // FileFatturaImport lets LeggiDataImport get past its empty-path check, and the non-null
        // TabellaFe sends it down the stored-row branch.
        FileFatturaImport = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\Telematici\" + InfoGlobali.DatabaseCorrente + @"\FE\" + TabellaFe.NomeFile + ".XML";
    }

    /// <summary>
    /// Runs after LeggiDataImport has filled the header fields. Every failed check shows a message
    /// and returns before anything is saved; once they pass, the header is saved, rows are added,
    /// and then totals are computed and saved again.
    /// </summary>
    internal void MovimentiImport()
    {
        // IsNullOrZero rejects missing dates, and a deposit or document type with Id 0 counts as
        // not chosen.
        if (string.IsNullOrEmpty(FileFatturaImport) || IdTabellaImportFP == 0 || FunzioniNumeriche.IsNullOrZero(DataDocumentoImport) || string.IsNullOrEmpty(NumeroDocumentoImport) 
            || FunzioniNumeriche.IsNullOrZero(DataConsegnaImport) || DepositoCorrente == null || DepositoCorrente.Id == 0 || DocumentoMagazzinoCorrente == null || DocumentoMagazzinoCorrente.Id == 0)
        {
            MessageBox.Show("Impostare correttamente i dati", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            return;
        }
        // Only document types whose TipoRichiesta is "F" are accepted for this import.
        if (DocumentoMagazzinoCorrente.TipoRichiesta != "F")
        {
            MessageBox.Show("Documento di carico errato", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            return;
        }

        // Convert.ToInt32 throws on a non-numeric code. FirstOrDefault gives null when no
        // counterpart has this code, and ItemClifor.Id then throws.
        int codcli = Convert.ToInt32(ImportFP.Codice);

        ItemClifor = ListaClientiFornitori.Where(dati => dati.Codice == codcli).FirstOrDefault();

        // Rejects a document already recorded for the same counterpart, date and number, before
        // any header is created.
        bool docesiste = provider.CercaDocumento(ItemClifor.Id, DataDocumentoImport, NumeroDocumentoImport);
        if (docesiste)
        {
            MessageBox.Show("Documento già esistente", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            return;
        }

        // The row values are declared once and reassigned for each imported line; nrec is the row
        // counter threaded through InserisciRigoImport.
        int nrec = 0;
        decimal? qta = null;
        decimal? prz = null;
        decimal? sc1 = null;
        decimal? sc2 = null;
        decimal? sc3 = null;
        decimal? qtakg = null;
        string omaggio = string.Empty;
        string uniMis = string.Empty;

        // intsc counts discount entries of type SC within one FE line so that they can be spread
        // over sc1 to sc3.
        int intsc;
        ItemCorrente = new Movimentimagazzino();
        ItemCorrente.IdAzienda = InfoGlobali.IdAziendaCorrente.Value;
        ItemCorrente.DataDocumento = DataDocumentoImport.Value;
        ItemCorrente.DataConsegnaMerce = DataConsegnaImport.Value;
        ItemCorrente.NumeroDocumento = NumeroDocumentoImport;
        ItemCorrente.swSospeso = false;
        // Every imported movement is created not suspended and in sezionale 1.
        ItemCorrente.Sezionale = (byte)1;
        ItemCorrente.ListaMovimentiConti = new();
        ItemCorrente.ListaMovimentiIva = new();
        // il tipo documento comprende l'indicazione del documento in entrata o in uscita
        ItemCorrente.IdDocumentiMagazzino = DocumentoMagazzinoCorrente.Id;
        // The alternative numerator is used when set; otherwise the document type's own id serves
        // as the numerator.
        if (!FunzioniNumeriche.IsNullOrZero(DocumentoMagazzinoCorrente.NumeratoreAlternativo))
            ItemCorrente.IdNumeratoreDocumenti = (int)DocumentoMagazzinoCorrente.NumeratoreAlternativo;
        else ItemCorrente.IdNumeratoreDocumenti = DocumentoMagazzinoCorrente.Id;

        ItemCorrente.IdClifor = ItemClifor.Id;
        LeggiClifor(ItemCorrente.IdClifor);
        // devo leggere il cliente e poi il listino vendita il lista in Movimenti Magazzino
        ItemCorrente.IdListinoVendita = CliforCorrente.IdListinoVendita;
        ItemCorrente.CodicePagamento = CliforCorrente.CondizionePagamento;
        // serve per riprendere le lire e l'euro
        if (ItemCorrente.IdListinoVendita is not null)
            ListinoVenditaCorrente = ListaListiniVendita.Where(dati => dati.Id == ItemCorrente.IdListinoVendita).FirstOrDefault();

        // serve a prendere il codice e la descrizione del pagamento altrimenti non si vedono
        if (ItemCorrente.CodicePagamento != null)
            TipiPagamentiCorrente = ListaCondizioniPagamento.Where(x => x.Codice == ItemCorrente.CodicePagamento).FirstOrDefault();

        // With both exemption bounds set, the exemption applies only when the document date is
        // inside the inclusive range, and then CambioCodiceIVA runs; outside the range only a
        // warning is shown. With either bound missing, the exemption is copied without a date
        // check and CambioCodiceIVA is not called.
        if (CliforCorrente.EsenzioneIva != null)
        {
            if (CliforCorrente.InizioEsenzioneIva != null && CliforCorrente.FineEsenzioneIva != null)
            {
                // verifico periodo di esenzione cliente
                if ((ItemCorrente.DataDocumento >= CliforCorrente.InizioEsenzioneIva) && (ItemCorrente.DataDocumento <= CliforCorrente.FineEsenzioneIva))
                {
                    ItemCorrente.EsenzioneIva = CliforCorrente.EsenzioneIva;
                    CambioCodiceIVA();
                }
                else
                {
                    VisualizzaMessaggio("Il periodo di esenzione è scaduto", "T", "W");
                }
            }
            else ItemCorrente.EsenzioneIva = CliforCorrente.EsenzioneIva;
        }

        // leggo se esiste in tabella condizioni di vendita un codice agente per il codice articolo
        ItemCorrente.IdAgente = provider.CercaAgente(ItemCorrente.IdClifor, null);
        // Shipping, grouping and invoicing settings come from the counterpart's master record,
        // while swEsenzioneConai is always set to true for imported documents.
        ItemCorrente.IdTipoPorto = CliforCorrente.IdTipoPorto;
        ItemCorrente.IdTipoSpedizione = CliforCorrente.IdTipoSpedizione;
        ItemCorrente.swCalcoloSpeseFattura = CliforCorrente.swCalcoloSpeseFattura;
        ItemCorrente.swRaggruppamentoDDT = CliforCorrente.swRaggruppamentoDDT;
        ItemCorrente.swRaggruppamentoOrdini = CliforCorrente.swRaggruppamentoOrdini;
        ItemCorrente.swRaggruppamentoDestinazioni = CliforCorrente.swRaggruppamentoDestinazioni;
        ItemCorrente.swEsenzioneConai = true;
        ItemCorrente.NumeroCopieFatture = CliforCorrente.NumeroCopieFatture;
        ItemCorrente.IdDeposito = DepositoCorrente.Id;

        // The header is saved before any rows are added and saved again at the end with the flag
        // false, after rows and totals are complete.
        LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(ItemCorrente, true);

        switch (ImportFP.TipoImport)
        {
            case "TXT":
                {
                    // Unlike the header read, every line of the file, the first included, becomes
                    // a document row.
                    var righi = File.ReadAllLines(FileFatturaImport);

                    for (int rec = 0; rec < righi.Count(); rec++)
                    {
                        string rigo = righi[rec];

                        // uso le variabili del classe che poi resettero
                        qta = LeggiValoreImport(rigo, ImportFP.PezziConfezionePosizione, ImportFP.PezziConfezioneLarghezza, ImportFP.PezziConfezioneDecimaliLarghezza);

                        // These fields are cleared on every line so that a field missing from the
                        // layout never carries the previous line's value.
                        CodiceArticoloImport = string.Empty;
                        CodiceBarraImport = string.Empty;
                        DescrizioneImport = string.Empty;
                        uniMis = string.Empty;
                        if (ImportFP.CodiceArticoloPosizione != 0) CodiceArticoloImport = rigo.Substring(ImportFP.CodiceArticoloPosizione - 1, ImportFP.CodiceArticoloLarghezza).Trim();
                        if (ImportFP.CodiceBarraPosizione != 0) CodiceBarraImport = rigo.Substring(ImportFP.CodiceBarraPosizione - 1, ImportFP.CodiceBarraLarghezza).Trim();
                        if (ImportFP.DescrizioneArticoloPosizione != 0) DescrizioneImport = rigo.Substring(ImportFP.DescrizioneArticoloPosizione - 1, ImportFP.DescrizioneArticoloLarghezza).Trim();
                        if (ImportFP.UnitaMisuraPosizione != 0) uniMis = rigo.Substring(ImportFP.UnitaMisuraPosizione - 1, ImportFP.UnitaMisuraLarghezza).Trim();
                        // LeggiValoreImport takes the position, width and decimal width from
                        // ImportFP for each numeric field.
                        qta = LeggiValoreImport(rigo, ImportFP.QuantitaPosizione, ImportFP.QuantitaLarghezza, ImportFP.QuantitaDecimaliLarghezza);
                        qtakg = LeggiValoreImport(rigo, ImportFP.QuantitaKGPosizione, ImportFP.QuantitaKGLarghezza, ImportFP.QuantitaKGDecimaliLarghezza);
                        prz = LeggiValoreImport(rigo, ImportFP.PrezzoPosizione, ImportFP.PrezzoLarghezza, ImportFP.PrezzoDecimaliLarghezza);
                        sc1 = LeggiValoreImport(rigo, ImportFP.Sconto1Posizione, ImportFP.Sconto1Larghezza, ImportFP.ScontoDecimaliLarghezza);
                        sc2 = LeggiValoreImport(rigo, ImportFP.Sconto2Posizione, ImportFP.Sconto2Larghezza, ImportFP.ScontoDecimaliLarghezza);
                        sc3 = LeggiValoreImport(rigo, ImportFP.Sconto3Posizione, ImportFP.Sconto3Larghezza, ImportFP.ScontoDecimaliLarghezza);
                        omaggio = string.Empty;
                        if (ImportFP.OmaggioPosizione != 0)
                        {
                            string omag = rigo.Substring(ImportFP.OmaggioPosizione - 1, ImportFP.OmaggioLarghezza).Trim();
                            // A line is marked as a free item ("O") only when its trimmed field
                            // equals OmaggioValore exactly.
                            if (omag == ImportFP.OmaggioValore) omaggio = "O";
                        }
                        // se ho anche la q.tà in kg uso quella
                        if (uniMis == ImportFP.QuantitaKGValore && !FunzioniNumeriche.IsNullOrZero(qtakg)) qta = qtakg;
                        // InserisciRigoImport returns the updated counter, which is passed into
                        // the next call; it starts from 0.
                        nrec = InserisciRigoImport(qta, prz, nrec, omaggio, sc1, sc2, sc3);
                    }
                }
                break;

            case "FE":
                // The four version branches do the same work on their own generated types, always
                // on the first invoice body.
                switch (VVMFE.VersioneXml)
                {
                    case "v1.2":
                        foreach (var xml in VVMFE.Fe12Import.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee)
                        {
                            CodiceArticoloImport = string.Empty;
                            CodiceBarraImport = string.Empty;
                            DescrizioneImport = string.Empty;

                            // All code entries are scanned, so if more than one has the configured
                            // CodiceTipo, the last one wins; an empty setting in ImportFP never
                            // matches.
                            if (xml.CodiceArticolo != null)
                            {
                                foreach (var art in xml.CodiceArticolo)
                                {
                                    if (!string.IsNullOrEmpty(ImportFP.CodiceArticoloFE) && art.CodiceTipo == ImportFP.CodiceArticoloFE) CodiceArticoloImport = art.CodiceValore;
                                    if (!string.IsNullOrEmpty(ImportFP.CodiceBarreFE) && art.CodiceTipo == ImportFP.CodiceBarreFE) CodiceBarraImport = art.CodiceValore;
                                }
                            }
                            DescrizioneImport = xml.Descrizione;
                            // Quantity and unit price come straight from the XML, and omaggio is
                            // never set on the FE path.
                            qta = xml.Quantita;
                            prz = xml.PrezzoUnitario;
                            omaggio = string.Empty;
                            sc1 = null;
                            sc2 = null;
                            sc3 = null;
                            // Only SC entries are counted, in order, and the first three go to sc1
                            // to sc3; other types and any fourth discount are ignored. Example: SC
                            // 10, MG 5, SC 5 gives sc1 = 10, sc2 = 5, sc3 = null.
                            if (xml.ScontoMaggiorazione != null)
                            {
                                intsc = 0;
                                foreach (var sco in xml.ScontoMaggiorazione)
                                {
                                    if (sco.Tipo == FatturazioneElettronica.ClasseFE12.TipoScontoMaggiorazioneType.SC)
                                    {
                                        intsc += 1;
                                        if (intsc == 1) sc1 = sco.Percentuale;
                                        if (intsc == 2) sc2 = sco.Percentuale;
                                        if (intsc == 3) sc3 = sco.Percentuale;
                                    }
                                }
                            }
                            nrec = InserisciRigoImport(qta, prz, nrec, omaggio, sc1, sc2, sc3);
                        }
                        break;

                    // Same as v1.2, using the ClasseFE121 types.
                    case "v1.2.1":
                        foreach (var xml in VVMFE.Fe121Import.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee)
                        {
                            CodiceArticoloImport = string.Empty;
                            CodiceBarraImport = string.Empty;
                            DescrizioneImport = string.Empty;

                            if (xml.CodiceArticolo != null)
                            {
                                foreach (var art in xml.CodiceArticolo)
                                {
                                    if (!string.IsNullOrEmpty(ImportFP.CodiceArticoloFE) && art.CodiceTipo == ImportFP.CodiceArticoloFE) CodiceArticoloImport = art.CodiceValore;
                                    if (!string.IsNullOrEmpty(ImportFP.CodiceBarreFE) && art.CodiceTipo == ImportFP.CodiceBarreFE) CodiceBarraImport = art.CodiceValore;
                                }
                            }
                            DescrizioneImport = xml.Descrizione;
                            qta = xml.Quantita;
                            prz = xml.PrezzoUnitario;
                            omaggio = string.Empty;
                            sc1 = null;
                            sc2 = null;
                            sc3 = null;
                            if (xml.ScontoMaggiorazione != null)
                            {
                                intsc = 0;
                                foreach (var sco in xml.ScontoMaggiorazione)
                                {
                                    if (sco.Tipo == FatturazioneElettronica.ClasseFE121.TipoScontoMaggiorazioneType.SC)
                                    {
                                        intsc += 1;
                                        if (intsc == 1) sc1 = sco.Percentuale;
                                        if (intsc == 2) sc2 = sco.Percentuale;
                                        if (intsc == 3) sc3 = sco.Percentuale;
                                    }
                                }
                            }
                            nrec = InserisciRigoImport(qta, prz, nrec, omaggio, sc1, sc2, sc3);
                        }
                        break;

                    // Same as v1.2, using the ClasseFE122 types.
                    case "v1.2.2":
                        foreach (var xml in VVMFE.Fe122Import.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee)
                        {
                            CodiceArticoloImport = string.Empty;
                            CodiceBarraImport = string.Empty;
                            DescrizioneImport = string.Empty;
                            if (xml.CodiceArticolo != null)
                            {
                                foreach (var art in xml.CodiceArticolo)
                                {
                                    if (!string.IsNullOrEmpty(ImportFP.CodiceArticoloFE) && art.CodiceTipo == ImportFP.CodiceArticoloFE) CodiceArticoloImport = art.CodiceValore;
                                    if (!string.IsNullOrEmpty(ImportFP.CodiceBarreFE) && art.CodiceTipo == ImportFP.CodiceBarreFE) CodiceBarraImport = art.CodiceValore;
                                }
                            }
                            DescrizioneImport = xml.Descrizione;
                            qta = xml.Quantita;
                            prz = xml.PrezzoUnitario;
                            omaggio = string.Empty;
                            sc1 = null;
                            sc2 = null;
                            sc3 = null;
                            if (xml.ScontoMaggiorazione != null)
                            {
                                intsc = 0;
                                foreach (var sco in xml.ScontoMaggiorazione)
                                {
                                    if (sco.Tipo == FatturazioneElettronica.ClasseFE122.TipoScontoMaggiorazioneType.SC)
                                    {
                                        intsc += 1;
                                        if (intsc == 1) sc1 = sco.Percentuale;
                                        if (intsc == 2) sc2 = sco.Percentuale;
                                        if (intsc == 3) sc3 = sco.Percentuale;
                                    }
                                }
                            }
                            nrec = InserisciRigoImport(qta, prz, nrec, omaggio, sc1, sc2, sc3);
                        }
                        break;

                    // Same as v1.2, using the ClasseFE123 types.
                    case "v1.2.3":
                        foreach (var xml in VVMFE.Fe123Import.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee)
                        {
                            CodiceArticoloImport = string.Empty;
                            CodiceBarraImport = string.Empty;
                            DescrizioneImport = string.Empty;

                            if (xml.CodiceArticolo != null)
                            {
                                foreach (var art in xml.CodiceArticolo)
                                {
                                    if (!string.IsNullOrEmpty(ImportFP.CodiceArticoloFE) && art.CodiceTipo == ImportFP.CodiceArticoloFE) CodiceArticoloImport = art.CodiceValore;
                                    if (!string.IsNullOrEmpty(ImportFP.CodiceBarreFE) && art.CodiceTipo == ImportFP.CodiceBarreFE) CodiceBarraImport = art.CodiceValore;
                                }
                            }
                            DescrizioneImport = xml.Descrizione;
                            qta = xml.Quantita;
                            prz = xml.PrezzoUnitario;
                            omaggio = string.Empty;
                            sc1 = null;
                            sc2 = null;
                            sc3 = null;
                            if (xml.ScontoMaggiorazione != null)
                            {
                                intsc = 0;
                                foreach (var sco in xml.ScontoMaggiorazione)
                                {
                                    if (sco.Tipo == FatturazioneElettronica.ClasseFE123.TipoScontoMaggiorazioneType.SC)
                                    {
                                        intsc += 1;
                                        if (intsc == 1) sc1 = sco.Percentuale;
                                        if (intsc == 2) sc2 = sco.Percentuale;
                                        if (intsc == 3) sc3 = sco.Percentuale;
                                    }
                                }
                            }
                            nrec = InserisciRigoImport(qta, prz, nrec, omaggio, sc1, sc2, sc3);
                        }
                        break;
                }
                break;
        }

        // Package counts and document totals are worked out only after every row has been
        // inserted, and the movement is then saved in its final form.
        LibreriaMagazzino.MovimentiMagazzino.CalcoloColli(ItemCorrente, true);
        CalcoloTotaleDocumento(DocumentoMagazzinoCorrente, ItemCorrente);
        LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(ItemCorrente, false);
        // For FE the invoice row is linked to the new movement id, which is the same field
        // NonRegistrare fills; (int)TabellaFe.Id needs TabellaFe to be set, as RegistraFE does.
        if (ImportFP.TipoImport == "FE") provider.AggiornaTabfeImport((int)TabellaFe.Id, ItemCorrente.Id);

        MessageBox.Show("Fine importazione", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        // After the confirmation message the method leaves the import page through EsciPageImport.
        EsciPageImport();
    }
}
}
