/*
 * Per-year settings of a taxonomy entry linked to a tassonomiani row: weight, order, a calculated
 * flag, a font-weight flag, and an optional total target with its sign.
 */
using System;

namespace Libreria.Model
{
    public class tassonomiabilanciesercizi
    {
        public int Id { get; set; }
        public int IdTassonomia { get; set; }
        public int Anno { get; set; }
        public string TassonomiaXblr { get; set; }
        public string Balance { get; set; }
        public int? Peso { get; set; }
        public DateTime? DataTassonomia { get; set; }
        public int? Ordine { get; set; }
        public bool? swCalcolato { get; set; }
        /// <summary>
        /// FontWeight is bool?, not a number, so it stores only true, false or null.
        /// </summary>
        public bool? FontWeight { get; set; }
        /// <summary>
        /// IdTotale and SegnoTotale are both nullable ints; either may be set without the other.
        /// </summary>
        public int? IdTotale { get; set; }
        public int? SegnoTotale { get; set; }
        public virtual tassonomiani tassonomiani { get; set; }


    }
}
