/*
 * Holds one ctrhoteladdebiti row that ties a Valore to optional reparti, ctrhotelstagioni and
 * IdServizi references. The navigation beside IdServizi is typed articoli.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella ctrhoteladdebiti
    /// </summary>
    public class ctrhoteladdebiti
    {
        public int Id { get; set; }
        public int? IdReparti { get; set; }
        public int? IdCtrHotelStagioni { get; set; }
        public int? IdServizi { get; set; }
        public decimal? Valore { get; set; }
        /// <summary>
        /// Giorno, Periodicita and Quantita are byte?, so each holds 0 to 255 or null.
        /// </summary>
        public byte? Giorno { get; set; }
        public byte? Periodicita { get; set; }
        public string Tipo { get; set; }
        public string Addebito { get; set; }
        public byte? Quantita { get; set; }
        public virtual reparti reparti { get; set; }
        public virtual ctrhotelstagioni ctrhotelstagioni { get; set; }
        public virtual articoli articoli { get; set; }
    }
}
