/*
 * Holds one row of the movimentimagazzinoconti table. Each row belongs to one movimentimagazzino
 * record through a non-nullable id and ties it to a schedecontabili record and a codiciiva code.
 * Importo and Sconto are optional.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella movimentimagazzinoconti
    /// </summary>
    public class movimentimagazzinoconti
    {
        public int Id { get; set; }
        public int IdMovimentiMagazzino { get; set; }
        public int IdSottoconto { get; set; }
        public string CodiceIva { get; set; }
        /// <summary>
        /// Importo and Sconto are decimal?, so null means "not stored". That is not the same as 0,
        /// and lifted arithmetic on a null value gives null.
        /// </summary>
        public decimal? Importo { get; set; }
        public decimal? Sconto { get; set; }
        public virtual movimentimagazzino movimentimagazzino { get; set; }
        public virtual schedecontabili schedecontabili { get; set; }
        public virtual codiciiva codiciiva { get; set; }
    }
}
