/*
 * Links a deposito to an optional cleaning type taken from tabellaparametri, and is the parent of
 * the depositosanificazioni rows recorded for it. The deposit key is required, and the child list
 * starts empty.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella depositopulizie
    /// </summary>
    public class depositopulizie
    {
        public int Id { get; set; }
        public int? IdTipoPulizia { get; set; }
        public int IdDeposito { get; set; }
        public virtual tabellaparametri tabellaparametri { get; set; }
        public virtual deposito deposito { get; set; }
        public virtual List<depositosanificazioni>? depositosanificazioni { get; set; }

        public depositopulizie()
        {
            this.depositosanificazioni = new List<depositosanificazioni>();
        }
    }
}
