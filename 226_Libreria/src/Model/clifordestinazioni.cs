/*
 * Links one clifor row to one anagrafica record through two required int keys. It also keeps the
 * agenticlifor, movimentimagazzino and movimentiapp rows that refer to it, in three lists the
 * constructor starts empty.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella clifordestinazioni
    /// </summary>
    public class clifordestinazioni
    {
        public int Id { get; set; }
        /// <summary>
        /// Both keys are non-nullable, so a new instance holds 0 in each until they are set.
        /// </summary>
        public int IdClifor { get; set; }
        public int IdAnagrafica { get; set; }
        public virtual List<agenticlifor>? agenticlifor { get; set; }
        public virtual List<movimentimagazzino>? movimentimagazzino { get; set; }
        public virtual clifor clifor { get; set; }
        public virtual anagrafica anagrafica { get; set; }
        public virtual List<movimentiapp>? movimentiapp { get; set; }

        public clifordestinazioni()
        {
            this.agenticlifor = new List<agenticlifor>();
            this.movimentimagazzino = new List<movimentimagazzino>();
            this.movimentiapp = new List<movimentiapp>();
        }
    }
}
