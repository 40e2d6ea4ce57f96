/*
 * Holds one Clifor row as a plain data class of auto-properties with no logic, including
 * IdAnagrafica, an int of the same type as Anagrafica.Id. Only Id, IdAnagrafica and Codice are
 * non-nullable value types; every other column is a string or a nullable value type, with
 * sw-prefixed flags as bool?. Members prefixed htl, fito (also Fito), accise and sian group
 * related columns by name. Cliforexport takes a subset of these columns, two of them under a
 * changed type.
 */
using System;

#nullable disable

namespace ExportCPAzienda.Model
{
    public class Clifor
    {
        public int Id { get; set; }
        public int IdAnagrafica { get; set; }
        /// <summary>
        /// Non-nullable int, so a new instance has Codice 0; Cliforexport.Codice and
        /// Scadenzeexp.CodiceClifor are ints of the same type.
        /// </summary>
        public int Codice { get; set; }
        public string CondizionePagamento { get; set; }
        public string Iban { get; set; }
        public string Bic { get; set; }
        public string TipologiaRid { get; set; }
        public string Zona { get; set; }
        /// <summary>
        /// A short?, matching the short Id of Settoriattivita, whereas Cliforexport exposes a
        /// string SettoreAttivita in its place, so an export must turn a value into text rather
        /// than copy this number.
        /// </summary>
        public short? IdSettoreAttivita { get; set; }
        public string EsenzioneIva { get; set; }
        /// <summary>
        /// InizioEsenzioneIva and FineEsenzioneIva are separate nullable dates; this class neither
        /// checks that the start precedes the end nor that both are set together.
        /// </summary>
        public DateTime? InizioEsenzioneIva { get; set; }
        public DateTime? FineEsenzioneIva { get; set; }
        public string NumeroEsenzioneIva { get; set; }
        public DateTime? DataEsenzioneIva { get; set; }
        public string ProtocolloEsenzioneIva { get; set; }
        public int? IdSottocontoCosto { get; set; }
        public int? IdSottocontoRicavo { get; set; }
        public string TipoBlackList { get; set; }
        public string ControlloSaldo { get; set; }
        public string TipoInsoluto { get; set; }
        /// <summary>
        /// TotaleInsoluti is decimal? while Numeroinsoluti is byte?, so the count holds 0 to 255
        /// and a larger number cannot be stored; NumeroCopieFatture below has the same byte range.
        /// </summary>
        public decimal? TotaleInsoluti { get; set; }
        public byte? Numeroinsoluti { get; set; }
        public int? IdClienteContabilizzazioneFatture { get; set; }
        public int? IdClienteFatturaGiroTre { get; set; }
        public string GestioneFido { get; set; }
        public decimal? ImportoFido { get; set; }
        public int? IdListinoVendita { get; set; }
        public decimal? ScontoFisso { get; set; }
        public int? IdTipoPorto { get; set; }
        public int? IdTipoSpedizione { get; set; }
        public bool? swCalcoloSpeseFattura { get; set; }
        public bool? swRaggruppamentoDDT { get; set; }
        public bool? swRaggruppamentoOrdini { get; set; }
        public bool? swRaggruppamentoEffetti { get; set; }
        public bool? swRaggruppamentoDestinazioni { get; set; }
        public bool? swIndirizzoRibaResidenza { get; set; }
        public byte? NumeroCopieFatture { get; set; }
        public string AvvisoEmissioneDocumenti { get; set; }
        public int? fitoNumeroAutorizzazione { get; set; }
        public DateTime? fitoDataAutorizzazione { get; set; }
        public string fitoEnteAutorizzazione { get; set; }
        public string fitoDestinazione { get; set; }
        public byte? fitoTipoAcquirente { get; set; }
        public string acciseStatoProvenienzaDestinazione { get; set; }
        public int? acciseTipoOperatore { get; set; }
        public string acciseCodice { get; set; }
        public int? htlTipoCliente { get; set; }
        public int? htlTipoRapporto { get; set; }
        public bool? htlswDocumentoRF { get; set; }
        public int? htlIdCtrHotel { get; set; }
        public decimal? htlCommissione { get; set; }
        public decimal? htlCommissioneQuotaFissa { get; set; }
        public string htlCodiceIva { get; set; }
        public string htlColoreTableau { get; set; }
        public bool? htlswTassaSoggiorno { get; set; }
        public int? htlCanale { get; set; }
        public int? IdVettore { get; set; }
        public bool? swSchedaRiepilogativa { get; set; }
        public bool? swSpesometro { get; set; }
        public int? htlMercato { get; set; }
        public bool? swSplitPayment { get; set; }
        public bool? swStampaCodiceCatalogo { get; set; }
        public int? IdChannelManager { get; set; }
        public bool? swInvioDocumentiPdf { get; set; }
        public string IndirizzoEmailInvioDocumenti { get; set; }
        public string CodiceChannelManager { get; set; }
        public int? htlGiorniAnticipoAcconto { get; set; }
        public DateTime? DataFineUtilizzo { get; set; }
        public int? IdCliforAccorpaStames { get; set; }
        public bool? swFattureVenditaRA { get; set; }
        /// <summary>
        /// Two sets of GiornoSettimanaChiusura with OrarioConsegnaMerceDa and OrarioConsegnaMerceA,
        /// the second with suffix 02; a TimeSpan? may be negative or exceed 24 hours, and nothing
        /// here checks that or that Da comes before A.
        /// </summary>
        public int? GiornoSettimanaChiusura { get; set; }
        public TimeSpan? OrarioConsegnaMerceDa { get; set; }
        public TimeSpan? OrarioConsegnaMerceA { get; set; }
        public int? GiornoSettimanaChiusura02 { get; set; }
        public TimeSpan? OrarioConsegnaMerceDa02 { get; set; }
        public TimeSpan? OrarioConsegnaMerceA02 { get; set; }
        public int? sianCodice { get; set; }
        public bool? sianswInviato { get; set; }
        public bool? htlswArrotondaSconto { get; set; }
        public bool? swInvioDatiFatture { get; set; }
        public int? IdRappresentanteFiscale { get; set; }
        public int? IdTipoCambio { get; set; }
        public int? htlIdTipiIncassi { get; set; }
        public int? FitoIdSoggettoAutorizzato { get; set; }
        public DateTime? FitoDataScadenzaAutorizzazione { get; set; }
        public bool? swRichiestaInformazioniPA { get; set; }
        public int? IdCausaleAcquistoFE { get; set; }
        public int? IdCausaleVenditaFE { get; set; }
        public string CodiceIvaFE { get; set; }
        public bool? swEsenzioneConai { get; set; }
        public bool? swAutofattura { get; set; }
        public int? IdCausaleAcquistoNcFE { get; set; }
        public int? IdCausaleVenditaNcFE { get; set; }
        public bool? swEscludiFE { get; set; }
        public int? IdCancellationPolicy { get; set; }
        public int? GiorniUltimaConsegna { get; set; }
        public string MandatoRid { get; set; }
        /// <summary>
        /// DateTime? here while Cliforexport.SottoscrizioneMandatoRid is a string, so filling the
        /// export needs a date-to-text conversion; MandatoRid is a string on both sides.
        /// </summary>
        public DateTime? SottoscrizioneMandatoRid { get; set; }
        public string htlAccomodationCode { get; set; }
        public string htlSapVendorNumber { get; set; }
        public bool? htlswElencoClientiFattura { get; set; }
        public bool? htlswInvoiceJet2 { get; set; }
        public string htlTipoInvoiceJet2 { get; set; }
        public decimal? ImportoEsenzioneIVA { get; set; }
        public bool? swCommissioneChannel { get; set; }
    }
}
