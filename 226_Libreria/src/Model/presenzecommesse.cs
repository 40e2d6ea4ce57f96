/*
 * Stores a dated Valore for one rapportilavoro against an aziendeappaltocommessa, with an optional
 * presenzecodici. IdRapportiLavoro and IdCommesse are plain ints, so both always carry a value.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella presenzecommesse
    /// </summary>
    public class presenzecommesse
    {
        public int Id { get; set; }
        public int IdRapportiLavoro { get; set; }
        public int? IdCodicePresenza { get; set; }
        public int IdCommesse { get; set; }
        public decimal Valore { get; set; }
        public DateTime Data { get; set; }
        public virtual rapportilavoro rapportilavoro { get; set; }
        public virtual presenzecodici presenzecodici { get; set; }
        public virtual aziendeappaltocommessa aziendeappaltocommessa { get; set; }
    }
}
