/*
 * Records a required Data for one rapportilavoro, with an optional DataSostitutiva. The swElimina
 * flag can be true, false or null.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella presenzeriposi
    /// </summary>
    public class presenzeriposi
    {
        public int Id { get; set; }
        public int IdRapportiLavoro { get; set; }
        public DateTime Data { get; set; }
        public DateTime? DataSostitutiva { get; set; }
        public bool? swElimina { get; set; }
        public virtual rapportilavoro rapportilavoro { get; set; }
    }
}
