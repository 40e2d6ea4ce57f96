/*
 * Holds a set of optional figures and month counts tied to at most one cedolini row. The class
 * only stores values: no property is computed from another. For example, RivalutazioneAnnoNetta is
 * not derived from RivalutazioneAnnoLorda minus ImpostaSostitutiva, so any code that fills one
 * must keep the related figures consistent itself.
 */
using System;

namespace Libreria.Model
{
    public partial class cedolinitfr
    {
        public int Id { get; set; }
        /// <summary>
        /// Nullable, unlike the int IdCedolini in cedoliniratei, so a row can exist with no
        /// cedolini link; the cedolini navigation is then expected to be null as well.
        /// </summary>
        public Nullable<int> IdCedolini { get; set; }
        public Nullable<decimal> TfrErogato { get; set; }
        public Nullable<decimal> Anticipazioni { get; set; }
        public Nullable<decimal> Acconti { get; set; }
        public Nullable<decimal> AltreIndennita { get; set; }
        public Nullable<decimal> IncentivoEsodo { get; set; }
        /// <summary>
        /// Month counts and percentages are int?, so they hold whole numbers only; a fractional
        /// percentage such as 62.5 cannot be stored in the Percentuale fields.
        /// </summary>
        public Nullable<int> MesiTotali { get; set; }
        public Nullable<int> Mesi2000Totali { get; set; }
        public Nullable<int> Mesi2000TempoParziale { get; set; }
        public Nullable<int> Percentuale2000TempoParziale { get; set; }
        public Nullable<int> Mesi2001Totali { get; set; }
        public Nullable<int> Mesi2001TempoParziale { get; set; }
        public Nullable<int> Percentuale2001TempoParziale { get; set; }
        /// <summary>
        /// Each amount is decimal? and null is distinct from zero, so sums over these fields need
        /// explicit handling of null, for example with GetValueOrDefault().
        /// </summary>
        public Nullable<decimal> Accantonamento2000 { get; set; }
        public Nullable<decimal> AccantonamentoAnnoPrecedente { get; set; }
        public Nullable<decimal> AnticipiAnnoCorrente { get; set; }
        public Nullable<decimal> FondiAnnoPrecedente { get; set; }
        public Nullable<decimal> FondiAnnoCorrente { get; set; }
        public Nullable<decimal> RivalutazioneAnnoLorda { get; set; }
        public Nullable<decimal> ImpostaSostitutiva { get; set; }
        public Nullable<decimal> RivalutazioneAnnoNetta { get; set; }
        public Nullable<decimal> RivalutazioneTotaleNetta { get; set; }
        public Nullable<decimal> AccantonamentoAnnoCorrente { get; set; }
        public Nullable<decimal> AccantonamentoAnnoAzienda { get; set; }
        public Nullable<decimal> Abbattimento { get; set; }
        public Nullable<decimal> ImponibileTotale { get; set; }
        public Nullable<decimal> Imponibile2000 { get; set; }
        public Nullable<decimal> Imponibile2001 { get; set; }
        public Nullable<decimal> RedditoRiferimento { get; set; }
        public Nullable<decimal> ContributoIvsFondo { get; set; }
        public Nullable<decimal> AccantonamentoNettoFondo { get; set; }
        public Nullable<decimal> DetrazioneStagionali { get; set; }
        public Nullable<decimal> Detrazione { get; set; }
        public Nullable<decimal> RitenuteAnticipiAnnoPrecedente { get; set; }
        public Nullable<decimal> RitenuteAnticipiAnnoCorrente { get; set; }
        public Nullable<decimal> AnticipiAnnoPrecedente { get; set; }
        public Nullable<decimal> Maturato2001 { get; set; }
        public virtual cedolini cedolini { get; set; }
    }
}
