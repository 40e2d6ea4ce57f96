/*
 * Contribution rates for the sector given by IdSettore, valid from Decorrenza, with each rate a
 * nullable decimal.
 */
using System;

namespace Libreria.Model
{
    public class settoricontributi
    {
        public int Id { get; set; }
        /// <summary>
        /// IdSettore is an int and its navigation property is settori, not the short-keyed
        /// settoriattivita.
        /// </summary>
        public int IdSettore { get; set; }
        /// <summary>
        /// Decorrenza is not nullable, so every row carries a date, and a new instance holds the
        /// default DateTime until one is set.
        /// </summary>
        public System.DateTime Decorrenza { get; set; }
        public Nullable<decimal> CtrCigStraordinaria { get; set; }
        public Nullable<decimal> CtrCigStraordinariaDipendente { get; set; }
        public Nullable<decimal> CtrMobilita { get; set; }
        public Nullable<decimal> CtrCigOrdinariaAggiuntiva { get; set; }
        public Nullable<decimal> CtrMalattiaAggiuntivo { get; set; }
        public Nullable<decimal> CtrAddizionaleCgo { get; set; }
        /// <summary>
        /// Each Addizionale rate has its own string code beside it, and either one may be null
        /// without the other.
        /// </summary>
        public string CodiceCtrAddizionaleCgo { get; set; }
        public Nullable<decimal> CtrAddizionaleCgo50 { get; set; }
        public string CodiceCtrAddizionaleCgo50 { get; set; }
        public Nullable<decimal> CtrAddizionaleCgs { get; set; }
        public string CodiceCtrAddizionaleCgs { get; set; }
        public Nullable<decimal> CtrAddizionaleCgs50 { get; set; }
        public string CodiceCtrAddizionaleCgs50 { get; set; }
        public Nullable<decimal> RiduzioneCuaf { get; set; }
        public Nullable<decimal> RiduzioneEdili { get; set; }
        public Nullable<decimal> CtrAddizionaleAspi { get; set; }

        public virtual settori settori { get; set; }
    }
}
