/*
 * Holds general warehouse settings. These cover causali for distinta and insoluto steps, IVA
 * codes, a counter-sale document, bank fee amounts, excise value, decimal digit counts, EAN13
 * barcode segment sizes, the last closing year, and assorted option flags and strings. Every
 * setting except Id is nullable.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella dgmagazzino
    /// </summary>
    public class dgmagazzino
    {
        public int Id { get; set; }
        public int? IdCausalePresentazioneDistinta { get; set; }
        public int? IdCausaleIncassoDistinta { get; set; }
        public int? IdCausaleAccreditoDistinta { get; set; }
        public int? IdCausaleInsolutoEfetto { get; set; }
        /// <summary>
        /// The IVA links use string keys. CodiceIvaArticoli goes with codiciiva, and
        /// CodiceIvaEsenzioneAccise goes with codiciiva_CodiceIvaEsenzioneAccise, so two separate
        /// links reach the same type.
        /// </summary>
        public string CodiceIvaArticoli { get; set; }
        public int? IdDocumentoVenditaBanco { get; set; }
        public string CodiceIvaEsenzioneAccise { get; set; }
        /// <summary>
        /// Three numbered pairs, Scaglione01–03 and Spese01–03, are followed by same-bank and
        /// other-bank amounts for RB and RID and a single SpeseTR. All are nullable decimals.
        /// </summary>
        public decimal? SpeseRBScaglione01 { get; set; }
        public decimal? SpeseRBScaglione02 { get; set; }
        public decimal? SpeseRBScaglione03 { get; set; }
        public decimal? SpeseRBSpese01 { get; set; }
        public decimal? SpeseRBSpese02 { get; set; }
        public decimal? SpeseRBSpese03 { get; set; }
        public decimal? SpeseRBStessaBanca { get; set; }
        public decimal? SpeseRBAltraBanca { get; set; }
        public decimal? SpeseRIDStessaBanca { get; set; }
        public decimal? SpeseRIDAltraBanca { get; set; }
        public decimal? SpeseTR { get; set; }
        public decimal? ValoreAccise { get; set; }
        /// <summary>
        /// These byte? fields each hold 0–255 or null.
        /// </summary>
        public byte? CifreDecimaliPrezzo { get; set; }
        public byte? CifreDecimaliQuantita { get; set; }
        public byte? BarCodeEAN13Prefisso { get; set; }
        public byte? BarCodeEAN13Produttore { get; set; }
        public byte? BarCodeEAN13Taglia { get; set; }
        public byte? BarCodeEAN13Variante { get; set; }
        public byte? BarCodeEAN13Colore { get; set; }
        public bool? UtilizzoSezionali { get; set; }
        /// <summary>
        /// short? fits any four-digit year and can be null when no closing is recorded.
        /// </summary>
        public short? AnnoUltimaChiusura { get; set; }
        public string TipoCostoUltimoVisualizzato { get; set; }
        public bool? swAggiornaPrezziNetti { get; set; }
        public string CostoUltimoPrezzoArticolo { get; set; }
        public bool? swAttivazioneContatoreArticoli { get; set; }
        public bool? swStampadescrizioneAggiuntivaArticoliDoc { get; set; }
        public string SchemaRid { get; set; }
        public string TipologiaAddebitoRid { get; set; }
        /// <summary>
        /// The four causalicontabili navigations each carry the name of their key column, so the
        /// four int? causale settings resolve separately.
        /// </summary>
        public virtual causalicontabili causalicontabili_IdCausalePresentazioneDistinta { get; set; }
        public virtual causalicontabili causalicontabili_IdCausaleIncassoDistinta { get; set; }
        public virtual causalicontabili causalicontabili_IdCausaleAccreditoDistinta { get; set; }
        public virtual causalicontabili causalicontabili_IdCausaleInsolutoEfetto { get; set; }
        public virtual codiciiva codiciiva { get; set; }
        public virtual documentimagazzino documentimagazzino { get; set; }
        public virtual codiciiva codiciiva_CodiceIvaEsenzioneAccise { get; set; }
    }
}
