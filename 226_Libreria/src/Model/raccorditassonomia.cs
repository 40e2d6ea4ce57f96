/*
 * Row of the raccorditassonomia table that links a required schedecontabili key, an optional
 * settoriattivita key and an optional Esercizio to a required IdTassonomia. It adds TipoRaccordo
 * and Tipo strings, plus optional IdTassonomiaPositivo, IdTassonomiaNegativo and IdTassonomiaNi
 * keys, each paired with its own Segno string.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella raccorditassonomia
    /// </summary>
    public class raccorditassonomia
    {
        public int Id { get; set; }
        public short? IdSettoreAttivita { get; set; }
        public int IdSchedaContabile { get; set; }
        public string TipoRaccordo { get; set; }
        public int? Esercizio { get; set; }
        public int IdTassonomia { get; set; }
        public string Tipo { get; set; }
        /// <summary>
        /// The IdTassonomia keys are plain ints with no navigation in this class. Loading a row
        /// therefore never brings in the records those numbers refer to.
        /// </summary>
        public int? IdTassonomiaPositivo { get; set; }
        public int? IdTassonomiaNegativo { get; set; }
        public string SegnoPositivo { get; set; }
        public string SegnoNegativo { get; set; }
        public int? IdTassonomiaNi { get; set; }
        public string SegnoNi { get; set; }
        public virtual settoriattivita settoriattivita { get; set; }
        public virtual schedecontabili schedecontabili { get; set; }
    }
}
