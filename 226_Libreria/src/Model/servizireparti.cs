/*
 * Entity Framework entity joining reparti, strutturericettive and articoli through three required
 * integer keys, with five nullable prices: Prezzo and Prezzo1 to Prezzo4.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella servizireparti
    /// </summary>
    public class servizireparti
    {
        public int Id { get; set; }
        public int IdReparto { get; set; }
        public int IdStrutturaRicettiva { get; set; }
        public int IdServizio { get; set; }
        /// <summary>
        /// The five prices are separate columns, not an array; a null one is not zero, and code
        /// choosing one must name its field.
        /// </summary>
        public decimal? Prezzo { get; set; }
        public decimal? Prezzo1 { get; set; }
        public decimal? Prezzo2 { get; set; }
        public decimal? Prezzo3 { get; set; }
        public decimal? Prezzo4 { get; set; }
        public virtual reparti reparti { get; set; }
        public virtual strutturericettive strutturericettive { get; set; }
        public virtual articoli articoli { get; set; }
    }
}
