/*
 * Holds per-subject settings keyed by IdAnagrafica, with amounts stored as nullable decimals,
 * codes as strings, and two optional references to codiciiva.
 */
using System;

namespace Libreria.Model
{
    public class anagraficadati770
    {
        /// <summary>
        /// There is no separate Id property; IdAnagrafica is the only key-like field and pairs with
        /// the anagrafica navigation.
        /// </summary>
        public int IdAnagrafica { get; set; }
        public Nullable<decimal> RitenutaAcconto { get; set; }
        public Nullable<decimal> BaseImponibile { get; set; }
        public string CodiceTributo { get; set; }
        /// <summary>
        /// IdCodiciIva and CodiciIvaSpeseAnticipate are strings, not ints, and each has its own
        /// codiciiva navigation.
        /// </summary>
        public string IdCodiciIva { get; set; }
        public Nullable<decimal> ContributoCassaPrevidenza { get; set; }
        public Nullable<decimal> Enasarco { get; set; }
        public string CausalePagamento { get; set; }
        public string CodiciIvaSpeseAnticipate { get; set; }
        public Nullable<decimal> BaseImponibileEnasarco { get; set; }
        public string TipoCassaPrevidenza { get; set; }
        public Nullable<decimal> MassimaleEnasarco { get; set; }
        public Nullable<decimal> ContributoCassaPrevidenza02 { get; set; }
        public string TipoCassaPrevidenza02 { get; set; }
        public virtual anagrafica anagrafica { get; set; }
        public virtual codiciiva codiciiva { get; set; }
        public virtual codiciiva codiciiva_CodiciIvaSpeseAnticipate { get; set; }
    }
}
