/*
 * Entity for a record that owns a list of effetti and refers to one conticorrenti row and up to
 * three primanota rows. The constructor starts the list empty.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella distintaeffetti
    /// </summary>
    public class distintaeffetti
    {
        public int Id { get; set; }
        public int IdAziendeAttivita { get; set; }
        public int NumeroDistinta { get; set; }
        public string TipoPresentazione { get; set; }
        public DateTime? DataStampa { get; set; }
        public int? BancaPresentazione { get; set; }
        public bool? swDistinteVecchie { get; set; }
        public int? IdPrimaNotaPresentazione { get; set; }
        public int? IdPrimaNotaIncasso { get; set; }
        public int? IdPrimaNotaAccredito { get; set; }
        public virtual conticorrenti conticorrenti { get; set; }
        /// <summary>
        /// The three primanota navigations share one type and are told apart by suffixes that match
        /// IdPrimaNotaPresentazione, IdPrimaNotaIncasso and IdPrimaNotaAccredito.
        /// </summary>
        public virtual primanota primanota_IdPrimaNotaPresentazione { get; set; }
        public virtual primanota primanota_IdPrimaNotaIncasso { get; set; }
        public virtual primanota primanota_IdPrimaNotaAccredito { get; set; }
        public virtual List<effetti>? effetti { get; set; }

        public distintaeffetti()
        {
            // With an empty list in place, effetti can be added to a new instance without a null
            // check. The property stays settable, so null can still be assigned later.
            this.effetti = new List<effetti>();
        }
    }
}
