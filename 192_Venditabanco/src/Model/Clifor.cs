/*
 * Flat account record with no logic: identity ids, payment and bank details, VAT exemption data,
 * ledger, price-list and shipping references, and address fields. Most references are nullable, so
 * an unset link stays null. Id, IdAnagrafica, Codice and Cap are plain ints and read as 0 when
 * never filled.
 */
using System;

namespace Venditabanco.Model
{
    public class Clifor
    {
        public int Id { get; set; }
        public int IdAnagrafica { get; set; }
        public int Codice { get; set; }
        public string CondizionePagamento { get; set; }
        public int? IdFiliale { get; set; }
        public string ContoCorrente { get; set; }
        public string Iban { get; set; }
        public string Bic { get; set; }
        public string TipologiaRid { get; set; }
        public string Zona { get; set; }
        public short? IdSettoreAttivita { get; set; }
        public string EsenzioneIva { get; set; }
        /// <summary>
        /// InizioEsenzioneIva and FineEsenzioneIva are independent nullable dates; nothing here
        /// checks that the start precedes the end or that both are set.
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
        public decimal? TotaleInsoluti { get; set; }
        /// <summary>
        /// Numeroinsoluti is a byte?, so it holds either null or a value from 0 to 255.
        /// </summary>
        public byte? Numeroinsoluti { get; set; }
        public int? IdClienteContabilizzazioneFatture { get; set; }
        public int? IdClienteFatturaGiroTre { get; set; }
        public string GestioneFido { get; set; }
        public decimal? ImportoFido { get; set; }
        public int? IdListinoVendita { get; set; }
        public decimal? ScontoFisso { get; set; }
        public int? IdTipoPorto { get; set; }
        public int? IdTipoSpedizione { get; set; }
        /// <summary>
        /// The sw flags are bool?, so null is a third state distinct from false; callers must
        /// decide how null is treated, for example by testing flag == true.
        /// </summary>
        public bool? swCalcoloSpeseFattura { get; set; }
        public bool? swRaggruppamentoDDT { get; set; }
        public bool? swRaggruppamentoOrdini { get; set; }
        public bool? swRaggruppamentoEffetti { get; set; }
        public bool? swRaggruppamentoDestinazioni { get; set; }
        public bool? swIndirizzoRibaResidenza { get; set; }
        /// <summary>
        /// As a byte?, NumeroCopieFatture is limited to 0 to 255, or null.
        /// </summary>
        public byte? NumeroCopieFatture { get; set; }
        public string AvvisoEmissioneDocumenti { get; set; }
        public int? fitoNumeroAutorizzazione { get; set; }
        public DateTime? fitoDataAutorizzazione { get; set; }
        public string fitoEnteAutorizzazione { get; set; }
        public string acciseStatoProvenienzaDestinazione { get; set; }
        public int? acciseTipoOperatore { get; set; }
        public string acciseCodice { get; set; }
        public string RagionprineVane { get; set; }
        public string Indirizzo { get; set; }
        /// <summary>
        /// Cap is a non-nullable int, so a missing value reads as 0 and leading zeros are not kept:
        /// 00100 is held as 100.
        /// </summary>
        public int Cap { get; set; }
        public string Citta { get; set; }
        public string Provincia { get; set; }
        public string PartitaIva { get; set; }
        public string CodiceFiscale { get; set; }
        public string ComuneLegale { get; set; }
        public int? IdVettore { get; set; }
        public decimal? ImportoEsenzioneIVA { get; set; }
    }
}
