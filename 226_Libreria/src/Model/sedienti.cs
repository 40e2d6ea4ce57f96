/*
 * Entity Framework entity holding codes, a description and an address, tied to comuni through its
 * IdComune field.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella sedienti
    /// </summary>
    public class sedienti
    {
        public int Id { get; set; }
        /// <summary>
        /// IdComune is text, unlike the integer Id fields of the other entities here, so lookups on
        /// it compare strings.
        /// </summary>
        public string IdComune { get; set; }
        public string CodiceEnte { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public string Indirizzo { get; set; }
        public virtual comuni comuni { get; set; }
    }
}
