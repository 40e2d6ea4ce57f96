/*
 * Holds an ImportoBollo and a CodiceAutoFattura, and acts as the parent of cassa,
 * movimentimagazzino, datifedocumenti and parcella rows that share this data.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella datife
    /// </summary>
    public class datife
    {
        public int Id { get; set; }
        public decimal? ImportoBollo { get; set; }
        public string? CodiceAutoFattura { get; set; }
        public virtual List<cassa>? cassa { get; set; }
        public virtual List<movimentimagazzino>? movimentimagazzino { get; set; }
        public virtual List<datifedocumenti>? datifedocumenti { get; set; }
        public virtual List<parcella>? parcella { get; set; }

        /// <summary>
        /// Starts all four lists empty, so a new row can gather its related rows without null
        /// checks.
        /// </summary>
        public datife()
        {
            this.cassa = new List<cassa>();
            this.movimentimagazzino = new List<movimentimagazzino>();
            this.datifedocumenti = new List<datifedocumenti>();
            this.parcella = new List<parcella>();
        }
    }
}
