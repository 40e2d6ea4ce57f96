/*
 * Entity Framework row for a province record with Descrizione, CodiceAuto, CodiceIstat and
 * IdRegioni, and no navigation properties.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella province
    /// </summary>
    public class province
    {
        public short Id { get; set; }
        public string Descrizione { get; set; }
        public string CodiceAuto { get; set; }
        public short CodiceIstat { get; set; }
        /// <summary>
        /// byte, so IdRegioni ranges from 0 to 255 and defaults to 0.
        /// </summary>
        public byte IdRegioni { get; set; }
    }
}
