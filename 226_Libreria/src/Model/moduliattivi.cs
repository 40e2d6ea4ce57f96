/*
 * Entity Framework entity for the moduliattivi table, linking a moduli row through the byte
 * IdModulo to a LicenzaUso and an optional DataScadenza, with a list of moduliattivianno rows.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella moduliattivi
    /// </summary>
    public class moduliattivi
    {
        public int Id { get; set; }
        /// <summary>
        /// IdModulo is a byte to match the byte key of moduli.
        /// </summary>
        public byte IdModulo { get; set; }
        public int LicenzaUso { get; set; }
        public DateTime? DataScadenza { get; set; }
        public virtual List<moduliattivianno>? moduliattivianno { get; set; }
        public virtual moduli moduli { get; set; }

        /// <summary>
        /// The list starts empty, so Add works on a new instance.
        /// </summary>
        public moduliattivi()
        {
            this.moduliattivianno = new List<moduliattivianno>();
        }
    }
}
