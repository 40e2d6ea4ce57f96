/*
 * EF entity for table aziendeentiintegrazioni that holds Valore, Imponibile, Importo, CodiceDM and
 * Dipendenti for one required aziendeenti row.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella aziendeentiintegrazioni
    /// </summary>
    public class aziendeentiintegrazioni
    {
        public int Id { get; set; }
        public int IdAziendeenti { get; set; }
        public decimal? Valore { get; set; }
        public decimal? Imponibile { get; set; }
        public decimal? Importo { get; set; }
        public string CodiceDM { get; set; }
        public short AnnoInizio { get; set; }
        public short MeseInizio { get; set; }
        public short AnnoFine { get; set; }
        public short? Dipendenti { get; set; }
        /// <summary>
        /// AnnoInizio, MeseInizio, AnnoFine and MeseFine are required shorts. Nothing here checks
        /// that the end is not before the start, or that months fall between 1 and 12.
        /// </summary>
        public short MeseFine { get; set; }
        public virtual aziendeenti aziendeenti { get; set; }
    }
}
