/*
 * Holds one record's settings as plain auto-properties with no logic, so nothing is checked or
 * derived when they are assigned. The record's own values come first, then a marked region of
 * name, address and tax-id values, and then a last group that mostly carries the FE suffix.
 * Nullable types mark values that may be absent. Id, IdAnagrafica, Codice and Cap are the only
 * non-nullable value types, and they read 0 when unset.
 */
using Libreria;
using System;

namespace Primanota.Model
{
    public class Clifor
    {
        public Int32 Id { get; set; }
        public int IdAnagrafica { get; set; }
        public int Codice { get; set; }
        public string CondizionePagamento { get; set; }
        public int? IdFiliale { get; set; }
        public string ContoCorrente { get; set; }
        /// <summary>
        /// Iban and Bic are free strings, and their format is not checked here.
        /// </summary>
        public string Iban { get; set; }
        public string Bic { get; set; }
        public string TipologiaRid { get; set; }
        public string Zona { get; set; }
        public Int16? IdSettoreAttivita { get; set; }
        public string EsenzioneIva { get; set; }
        /// <summary>
        /// The start and end of a period are both nullable, and nothing here ensures that the start
        /// comes before the end.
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
        public Byte? Numeroinsoluti { get; set; }
        public int? IdClienteContabilizzazioneFatture { get; set; }
        public int? IdClienteFatturaGiroTre { get; set; }
        public string GestioneFido { get; set; }
        public decimal? ImportoFido { get; set; }
        public int? IdListinoVendita { get; set; }
        public decimal? ScontoFisso { get; set; }
        public int? IdTipoPorto { get; set; }
        public int? IdTipoSpedizione { get; set; }
        /// <summary>
        /// The sw-prefixed properties are nullable bools, where null is a third state distinct from
        /// false.
        /// </summary>
        public bool? swCalcoloSpeseFattura { get; set; }
        public bool? swRaggruppamentoDDT { get; set; }
        public bool? swRaggruppamentoOrdini { get; set; }
        public bool? swRaggruppamentoEffetti { get; set; }
        public bool? swRaggruppamentoDestinazioni { get; set; }
        public bool? swIndirizzoRibaResidenza { get; set; }
        public bool? swSchedaRiepilogativa { get; set; }
        public byte? NumeroCopieFatture { get; set; }
        public string AvvisoEmissioneDocumenti { get; set; }
        public int? fitoNumeroAutorizzazione { get; set; }
        public DateTime? fitoDataAutorizzazione { get; set; }
        public string fitoEnteAutorizzazione { get; set; }
        public string acciseStatoProvenienzaDestinazione { get; set; }
        public int? acciseTipoOperatore { get; set; }
        public string acciseCodice { get; set; }
        public bool? swSpesometro { get; set; }

        #region
        //PRESI DA ANAGRAFICA
        public string RagionprineVane { get; set; }
        public string Indirizzo { get; set; }
        /// <summary>
        /// Cap is a non-nullable int, unlike the other values in this region, which are strings. A
        /// missing value therefore reads as 0, and any leading zeros are lost.
        /// </summary>
        public int Cap { get; set; }
        public string ComuneLegale { get; set; }
        public string Citta { get; set; }
        public string Provincia { get; set; }
        public string PartitaIva { get; set; }
        public string CodiceFiscale { get; set; }
        #endregion

        /// <summary>
        /// The values from here on sit outside the region above and are settings of this record
        /// itself.
        /// </summary>
        public bool? swFattureVenditaRA { get; set; }
        public int? IdCausaleAcquistoFE { get; set; }
        public int? IdCausaleVenditaFE { get; set; }
        public string CodiceIvaFE { get; set; }
        public int? IdCausaleAcquistoNcFE { get; set; }
        public int? IdCausaleVenditaNcFE { get; set; }
    }
}
