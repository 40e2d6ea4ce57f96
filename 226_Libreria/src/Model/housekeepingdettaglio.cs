/*
 * Entity for one entry under a housekeeping record. It is linked to a tecnici through a required
 * IdTecnico, stamped with a required DataOra, and owns a list of housekeepingdettaglioquantita.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella housekeepingdettaglio
    /// </summary>
    public class housekeepingdettaglio
    {
        public int Id { get; set; }
        public int IdHousekeeping { get; set; }
        public int IdTecnico { get; set; }
        public DateTime DataOra { get; set; }
        public string Tipo { get; set; }
        public string Nota { get; set; }
        public virtual housekeeping housekeeping { get; set; }
        public virtual tecnici tecnici { get; set; }
        public virtual List<housekeepingdettaglioquantita>? housekeepingdettaglioquantita { get; set; }

        public housekeepingdettaglio()
        {
            // The list is created empty, so quantities can be added to a new entry without a null
            // check.
            this.housekeepingdettaglioquantita = new List<housekeepingdettaglioquantita>();
        }
    }
}
