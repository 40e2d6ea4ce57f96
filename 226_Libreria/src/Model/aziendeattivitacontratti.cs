/*
 * EF entity for table aziendeattivitacontratti that joins a required contratti row to a required
 * aziendeattivita row. swPredefinito flags the row, and nothing here limits how many rows per
 * IdAttivita set it.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella aziendeattivitacontratti
    /// </summary>
    public class aziendeattivitacontratti
    {
        public int Id { get; set; }
        public int IdContratto { get; set; }
        public int IdAttivita { get; set; }
        public bool swPredefinito { get; set; }
        public virtual contratti contratti { get; set; }
        public virtual aziendeattivita aziendeattivita { get; set; }
    }
}
