/*
 * Plain data carriers for the electronic-invoicing features: counters, VAT summaries, web-service
 * results, documents, attachments, receipts, statistics and the replies of the token, counter and
 * company requests. They hold no logic and raise no change notifications, and every property is an
 * auto-property. Collection and object properties therefore start as null until assigned. Several
 * types come in pairs with the same shape but different member languages, such as WSDocument and
 * DatiDocumento, or WSAttach and ElencoAttach. Nothing in this code converts one into the other.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;

namespace FatturazioneElettronica.Model
{
    /// <summary>
    /// Integer counters with public setters. No member is computed from the others; for example,
    /// Disponibili is not derived from Attivati and Utilizzati here, so whoever fills the object
    /// must keep them consistent.
    /// </summary>
    public class Contatori
    {
        public int FA { get; set; }
        public int FP { get; set; }
        public int NO { get; set; }
        public int NS { get; set; }
        public int RC { get; set; }
        public int SI0000000 { get; set; }
        public int MC { get; set; }
        public int NE { get; set; }
        public int DT { get; set; }
        public int AT { get; set; }
        public int IN { get; set; }
        public int Utilizzati { get; set; }
        public int Attivati { get; set; }
        public int AttivatiZENRELOR { get; set; }
        public int Disponibili { get; set; }
        public int DisponibiliZENRELOR { get; set; }
        public int Disponibili5 { get; set; }
    }

    /// <summary>
    /// Pairs the int IdTabellafe with a file name. The name is not checked against anything here.
    /// </summary>
    public class ListaXML
    {
        public int IdTabellafe { get; set; }
        public string NomeFile { get; set; }
    }

    /// <summary>
    /// One VAT summary line. Imposta is stored as given and is not recomputed from Imponibile and
    /// Aliquota. swOmaggio is a plain bool, unlike the nullable sw flags in the ZENRELORModel
    /// classes.
    /// </summary>
    public class DatiIVA
    {
        public decimal Aliquota { get; set; }
        public string Natura { get; set; }
        public decimal Imponibile { get; set; }
        public decimal Imposta { get; set; }
        public bool swOmaggio { get; set; }
    }

    /// <summary>
    /// ResultData is typed object, so a consumer has to cast or convert it to the shape it expects
    /// for each call.
    /// </summary>
    public class WSResult
    {
        public int ResultCode { get; set; }
        public object ResultData { get; set; }
    }

    /// <summary>
    /// Same as WSResult plus two counts. They are independent ints, and no relation between
    /// RecordsCount and TotalRecordsCount is enforced.
    /// </summary>
    public class WSSearchResult
    {
        public int ResultCode { get; set; }
        public object ResultData { get; set; }
        public int RecordsCount { get; set; }
        public int TotalRecordsCount { get; set; }
    }

    /// <summary>
    /// All dates here are strings, not DateTime, so callers must parse them, while Year is an int.
    /// Keys and Properties hold name/value pairs and are null unless assigned.
    /// </summary>
    public class WSDocument
    {
        public string DocumentGuid { get; set; }
        public string Description { get; set; }
        public string DocumentState { get; set; }
        public string ControlState { get; set; }
        public ObservableCollection<WSKey> Keys { get; set; }
        public ObservableCollection<WSProperty> Properties { get; set; }
        public string Model { get; set; }
        public string Intermediary { get; set; }
        public string IntermediaryFiscalCode { get; set; }
        public string Customer { get; set; }
        public string CustomerFiscalVat { get; set; }
        public string CustomerFiscalCode { get; set; }
        public string Path { get; set; }
        public int Year { get; set; }
        public string ConservationArea { get; set; }
        public int ConservationDocumentState { get; set; }
        public bool HasAttachment { get; set; }
        public string ReceiptState { get; set; }
        public string ReceiptStatePA { get; set; }
        public string InsertDate { get; set; }
        public string SendDate { get; set; }
        public string SentToConservationDate { get; set; }
    }

    /// <summary>
    /// Date is a string, as in WSDocument, so ordering or comparing attachments by date needs
    /// parsing first.
    /// </summary>
    public class WSAttach
    {
        public string DocumentGuid { get; set; }
        public string AttachmentGuid { get; set; }
        public string Name { get; set; }
        public string Note { get; set; }
        public string Date { get; set; }
    }

    public class WSReceipt
    {
        public string ReceiptGuid { get; set; }
        public string FatherDocumentGuid { get; set; }
        public string Name { get; set; }
        public string InsertDate { get; set; }
        public string ReceiptType { get; set; }
        public string ResultOrRejectReason { get; set; }
    }

    /// <summary>
    /// WSKey and WSProperty have identical members but are separate types, so a value of one cannot
    /// be assigned where the other is expected.
    /// </summary>
    public class WSKey
    {
        public string Name { get; set; }
        public string Value { get; set; }
    }

    public class WSProperty
    {
        public string Name { get; set; }
        public string Value { get; set; }
    }

    /// <summary>
    /// FileData holds the file's whole content in memory as a byte array.
    /// </summary>
    public class WSFile
    {
        public string FileName { get; set; }
        public byte[] FileData { get; set; }
    }

    /// <summary>
    /// Year is a string here, whereas WSDocument.Year is an int. The three nested statistics
    /// objects are null unless set.
    /// </summary>
    public class WSStatistics
    {
        public string UserId { get; set; }
        public string UserName { get; set; }
        public string Domain { get; set; }
        public string Year { get; set; }
        public WSMyFatturaStatistics MyFattura { get; set; }
        public WSMyConservazioneStatistics MyConservazione { get; set; }
        public WSMySDIStatistics MySDI { get; set; }
    }

    public class WSMyFatturaStatistics
    {
        public int MaxInvoices { get; set; }
        public int ActiveInvoices { get; set; }
        public int PassiveInvoices { get; set; }
        public int MaxCompanies { get; set; }
        public int Companies { get; set; }
        public int InvoicesArchiviata { get; set; }
        public int InvoicesFirmata { get; set; }
        public int InvoicesInviata { get; set; }
        public int InvoicesAccettataDestinatario { get; set; }
        public int InvoicesRifiutataDestinatario { get; set; }
        public int InvoicesDecorrenzaTermini { get; set; }
        public int InvoicesMancataConsegna { get; set; }
        public int InvoicesScartata { get; set; }
        public int InvoicesConsegnataDestinatario { get; set; }
        public int InvoicesImpossibilitaRecapito { get; set; }
        public int InvoicesResidue { get; set; }
    }

    /// <summary>
    /// MaxSpace is a double and UsedSpaceBytes a long. The unit of MaxSpace is not stated in this
    /// code, so check it before comparing the two.
    /// </summary>
    public class WSMyConservazioneStatistics
    {
        public double MaxSpace { get; set; }
        public long UsedSpaceBytes { get; set; }
        public List<string> ActiveAreas { get; set; }
    }

    public class WSMySDIStatistics
    {
        public int MaxDocuments { get; set; }
        public int Documents { get; set; }
        public List<string> DocTypesEnabled { get; set; }
    }

    public class WSInvoiceInfo
    {
        public string InvoiceId { get; set; }
        public string OriginalFileName { get; set; }
        public string FileName { get; set; }
        public int ErrorCode { get; set; }
        public string ErrorMessage { get; set; }
    }

    /// <summary>
    /// InvoicesInfo is typed object, like WSResult.ResultData, and must be converted by the reader.
    /// WSInvoiceInfo has the fields a single entry would need.
    /// </summary>
    public class WSImportInvoiceResult
    {
        public bool Result { get; set; }
        public string ErrorMessage { get; set; }
        public object InvoicesInfo { get; set; }
    }

    public class ErroreEI
    {
        public int CodiceErrore { get; set; }
        public string MessaggioErrore { get; set; }
    }

    /// <summary>
    /// Lowercase member names, kept as in the related RichiestaToken, RispostaContatore and
    /// DatiAziende. Renaming them changes the names that reflection-based serializers see.
    /// </summary>
    public class EsitoEI
    {
        public string esito { get; set; }
        public string messaggio { get; set; }
        public string datiei { get; set; }
    }

    public class DatiToken
    {
        public string Token { get; set; }
    }

    /// <summary>
    /// Token reply: an esito/messaggio pair plus a nested DatiToken whose Token string is null
    /// until filled.
    /// </summary>
    public class RichiestaToken
    {
        public string esito { get; set; }
        public string messaggio { get; set; }
        public DatiToken dati { get; set; }
    }

    public class TipologieDocumenti
    {
        public int Attivi { get; set; }
        public int Passivi { get; set; }
    }

    public class EsitiDocumenti
    {
        public string Inattesa { get; set; }
        public string Accettati { get; set; }
        public string Scartati { get; set; }
    }

    public class DatiContatore
    {
        public ObservableCollection<TipologieDocumenti> TipologieDocumenti { get; set; }
        public ObservableCollection<EsitiDocumenti> EsitiDocumenti { get; set; }
    }

    /// <summary>
    /// Counter reply. dati is a collection of DatiContatore, each holding collections of
    /// TipologieDocumenti, which are int counts, and EsitiDocumenti, which are strings.
    /// </summary>
    public class RispostaContatore
    {
        public string esito { get; set; }
        public string messaggio { get; set; }
        public ObservableCollection<DatiContatore> dati { get; set; }
    }

    /// <summary>
    /// Every field, including the ones that read like switches (AzElabMassiva, AzConservazione,
    /// AzBloccoInvio), is a string. Their accepted values are not defined here.
    /// </summary>
    public class DatiAzienda
    {
        public string AzCodice { get; set; }
        public string AzDescrizione { get; set; }
        public string AzPartitaIva { get; set; }
        public string AzElabMassiva { get; set; }
        public string AzConservazione { get; set; }
        public string AzBloccoInvio { get; set; }
    }

    public class DatiAziende
    {
        public string esito { get; set; }
        public string messaggio { get; set; }
        public ObservableCollection<DatiAzienda> dati { get; set; }
    }

    public class ClientiZENRELOR
    {
        public string PartitaIVA { get; set; }
        public string Username { get; set; }
    }

    /// <summary>
    /// Five independent counts. DocumentiResidui is stored as given, not computed from
    /// DocumentiAcquistati minus DocumentiUtilizzati.
    /// </summary>
    public class StatisticheFE
    {
        public int DocumentiAcquistati { get; set; }
        public int DocumentiUtilizzati { get; set; }
        public int DocumentiResidui { get; set; }
        public int DocumentiAttivi { get; set; }
        public int DocumentiPassivi { get; set; }
    }

    public class InvioDocumento
    {
        public string IdInvio { get; set; }
        public int CodiceErrore { get; set; }
        public string MessaggioErrore { get; set; }
    }

    /// <summary>
    /// Holds the same information as WSDocument under Italian names, with DocumentoChiavi and
    /// DocumentoProprieta in place of WSKey and WSProperty. Dates stay strings here too.
    /// </summary>
    public class DatiDocumento
    {
        public string IdDocumento { get; set; }
        public string Descrizione { get; set; }
        public string Stato { get; set; }
        public string StatoControllo { get; set; }
        public ObservableCollection<DocumentoChiavi> Chiavi { get; set; }
        public ObservableCollection<DocumentoProprieta> Proprieta { get; set; }
        public string Modello { get; set; }
        public string Intermediario { get; set; }
        public string CodiceFiscaleIntermediario { get; set; }
        public string DenominazioneCliente { get; set; }
        public string PartitaIVACliente { get; set; }
        public string CodiceFiscaleCliente { get; set; }
        public string NomeFile { get; set; }
        public int Esercizio { get; set; }
        public string AreaConservazione { get; set; }
        public int StatoConservazione { get; set; }
        public bool PresenzaAllegati { get; set; }
        public string StatoRicevute { get; set; }
        public string StatoRicevutePA { get; set; }
        public string DataInserimento { get; set; }
        public string DataInvio { get; set; }
        public string DataInvioConservazione { get; set; }
    }

    public class DocumentoChiavi
    {
        public string Nome { get; set; }
        public string Valore { get; set; }
    }

    public class DocumentoProprieta
    {
        public string Nome { get; set; }
        public string Valore { get; set; }
    }

    /// <summary>
    /// Unlike the other document types, Data and DataOraRicezione are nullable DateTime, so a
    /// missing date is null rather than an unparsed string.
    /// </summary>
    public class ElencoDocumenti
    {
        public string IdDocumento { get; set; }
        public int Esercizio { get; set; }
        public string Descrizione { get; set; }
        public string PartitaIVACliente { get; set; }
        public string PartitaIVAAzienda { get; set; }
        public string DenominazioneCliente { get; set; }
        public DateTime? Data { get; set; }
        public string Numero { get; set; }
        public string CodiceSDI { get; set; }
        public DateTime? DataOraRicezione { get; set; }
    }

    public class ElencoAttach
    {
        public string IdDocumento { get; set; }
        public string IdAttach { get; set; }
        public string Nome { get; set; }
        public string Note { get; set; }
        public string Data { get; set; }
    }

    public class DatiRicevuta
    {
        public string IdDocumento { get; set; }
        public string IdRicevuta { get; set; }
        public string DataScarico { get; set; }
        public string Esito { get; set; }
        public string MotivoRifiuto { get; set; }
        public string TipoRicevuta { get; set; }
        public string NomeFile { get; set; }
    }

    /// <summary>
    /// CXmlIndexFile wraps one ValoriIndiceSigla, and every value inside it is a string, dates
    /// included.
    /// </summary>
    public class IndiceSigla
    {
        public ValoriIndiceSigla CXmlIndexFile { get; set; }
    }

    public class ValoriIndiceSigla
    {
        public string InvoiceNumber { get; set; }
        public string InvoiceDate { get; set; }
        public string DocumentType { get; set; }
        public string MailReceivedDate { get; set; }
        public string IdHub { get; set; }
    }

}
