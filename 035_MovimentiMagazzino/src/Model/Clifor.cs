/*
 * Flat record made only of auto-properties, so it raises no change notifications and runs no
 * validation. It links to an Anagrafica row through IdAnagrafica. Alongside its address and
 * tax-code text it carries payment, bank, tax-exemption, credit, pricing, shipping and
 * delivery-window settings. Most optional settings are nullable value types, so null means "not
 * set" and is distinct from zero or false.
 */
using System;
using Microsoft.EntityFrameworkCore;
using LibreriaMagazzino;
using Libreria;
using GestioneAnagrafica.Model;

namespace MovimentiMagazzino.Model
{
    public class Clifor
    {
        public int Id { get; set; }
        /// <summary>
        /// IdAnagrafica and Codice are non-nullable ints, so an unset value reads as 0.
        /// </summary>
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
        /// InizioEsenzioneIva and FineEsenzioneIva are independent nullable dates. This class does
        /// not check how they relate to each other.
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
        /// A nullable byte, so the stored count can only range from 0 to 255.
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
        /// Each sw-prefixed flag is a nullable bool and has three states: true, false, and null for
        /// not set.
        /// </summary>
        public bool? swCalcoloSpeseFattura { get; set; }
        public bool? swRaggruppamentoDDT { get; set; }
        public bool? swRaggruppamentoOrdini { get; set; }
        public bool? swRaggruppamentoEffetti { get; set; }
        public bool? swRaggruppamentoDestinazioni { get; set; }
        public bool? swIndirizzoRibaResidenza { get; set; }
        /// <summary>
        /// A nullable byte, so the copy count is limited to 0 through 255.
        /// </summary>
        public byte? NumeroCopieFatture { get; set; }
        public string AvvisoEmissioneDocumenti { get; set; }
        public int? fitoNumeroAutorizzazione { get; set; }
        public DateTime? fitoDataAutorizzazione { get; set; }
        public string fitoEnteAutorizzazione { get; set; }
        public int? FitoIdSoggettoAutorizzato { get; set; }
        public DateTime? FitoDataScadenzaAutorizzazione { get; set; }
        public string acciseStatoProvenienzaDestinazione { get; set; }
        public int? acciseTipoOperatore { get; set; }
        public string acciseCodice { get; set; }
        public string RagionprineVane { get; set; }
        public string Indirizzo { get; set; }
        /// <summary>
        /// Cap is a non-nullable int, so a missing value reads as 0 and any leading zeros in the
        /// code are lost.
        /// </summary>
        public int Cap { get; set; }
        public string Citta { get; set; }
        public string Provincia { get; set; }
        public string PartitaIva { get; set; }
        public string CodiceFiscale { get; set; }
        public int? IdVettore { get; set; }
        /// <summary>
        /// GiornoSettimanaChiusura and the OrarioConsegnaMerce pair form one closing-day and
        /// delivery-window set, and the fields ending in 02 form a second set. Every field is
        /// nullable, so either set may be only partly filled.
        /// </summary>
        public int? GiornoSettimanaChiusura { get; set; }
        public TimeSpan? OrarioConsegnaMerceDa { get; set; }
        public TimeSpan? OrarioConsegnaMerceA { get; set; }
        public int? GiornoSettimanaChiusura02 { get; set; }
        public TimeSpan? OrarioConsegnaMerceDa02 { get; set; }
        public TimeSpan? OrarioConsegnaMerceA02 { get; set; }
        /// <summary>
        /// A nullable date, so null means no end date has been recorded.
        /// </summary>
        public DateTime? DataFineUtilizzo { get; set; }
        public bool? swRichiestaInformazioniPA { get; set; }
        public bool? swEsenzioneConai { get; set; }
        public decimal? ImportoEsenzioneIVA { get; set; }
    }
}
