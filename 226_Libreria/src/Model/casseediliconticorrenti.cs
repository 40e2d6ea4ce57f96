/*
 * Holds one casseediliconticorrenti row: an Iban string, an optional casseedili reference, and an
 * aziendeenti collection that the constructor starts empty.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella casseediliconticorrenti
    /// </summary>
    public class casseediliconticorrenti
    {
        public int Id { get; set; }
        /// <summary>
        /// Nullable int, so by EF conventions this row may have no casseedili parent.
        /// </summary>
        public int? IdCassaEdile { get; set; }
        public string Iban { get; set; }
        public virtual List<aziendeenti>? aziendeenti { get; set; }
        public virtual casseedili casseedili { get; set; }

        public casseediliconticorrenti()
        {
            this.aziendeenti = new List<aziendeenti>();
        }
    }
}
