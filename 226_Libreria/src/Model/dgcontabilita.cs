/*
 * Holds general accounting settings. These include fixed-asset causali and conti references, IVA
 * interest, minimum and advance amounts, and a set of display and registration options stored as
 * strings and flags. Every setting except Id is nullable.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella dgcontabilita
    /// </summary>
    public class dgcontabilita
    {
        public int Id { get; set; }
        /// <summary>
        /// Each of the two causale ints and the four conto ints below goes with a navigation whose
        /// suffix repeats its column name. That is how several links to causalicontabili and
        /// schedecontabili stay distinct.
        /// </summary>
        public int? CespitiCausaleOrdinario { get; set; }
        public int? CespitiCausaleAnticipato { get; set; }
        public int? CespitiContoOrdinario { get; set; }
        public int? CespitiContoAnticipato { get; set; }
        public int? CespitiContoNonDedicibile { get; set; }
        public int? CespitiContoInsussistenzaPassiva { get; set; }
        /// <summary>
        /// These decimal? values may be null, which differs from zero, so any calculation must
        /// decide how to treat a missing rate or amount.
        /// </summary>
        public decimal? InteressiLiquidazioneTrimestrale { get; set; }
        public decimal? ImportoMinimoVersamentoIva { get; set; }
        public decimal? PercentualeAccontoIva { get; set; }
        public decimal? ImportoMinimoAccontoIva { get; set; }
        public string TipoInterrogazionePN { get; set; }
        public bool? swIvaindeducibileCosto { get; set; }
        public string CampoFocusPN { get; set; }
        public bool? swContiBloccati { get; set; }
        public string TipoTotaliRegistriIva { get; set; }
        public bool? swRiepilogoSezionali { get; set; }
        /// <summary>
        /// Stored as a string rather than a DateTime, so it holds text to be interpreted by its
        /// reader, not a date value.
        /// </summary>
        public string DataRegistrazioneProposta { get; set; }
        public string QuadraturaRegistrazioneSbilanciata { get; set; }
        public string EsercizioDataRegistrazione { get; set; }
        public string TipoCalcoloRateiRisconti { get; set; }
        public virtual causalicontabili causalicontabili_CespitiCausaleOrdinario { get; set; }
        public virtual causalicontabili causalicontabili_CespitiCausaleAnticipato { get; set; }
        public virtual schedecontabili schedecontabili_CespitiContoOrdinario { get; set; }
        public virtual schedecontabili schedecontabili_CespitiContoAnticipato { get; set; }
        public virtual schedecontabili schedecontabili_CespitiContoNonDedicibile { get; set; }
        public virtual schedecontabili schedecontabili_CespitiContoInsussistenzaPassiva { get; set; }
    }
}
