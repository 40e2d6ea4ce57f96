/*
 * Entity Framework entity tied to a required reparti row, with a nullable Valore, a Codice and
 * collections of prenotazionisconti and ctrhotelsconti rows; the constructor starts both lists
 * empty.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella scontisupplementi
    /// </summary>
    public class scontisupplementi
    {
        public int Id { get; set; }
        public int IdReparto { get; set; }
        /// <summary>
        /// Null means no value was stored: Valore * 2 gives null when Valore is null, so callers
        /// need ?? before arithmetic.
        /// </summary>
        public decimal? Valore { get; set; }
        public string Codice { get; set; }
        public virtual reparti reparti { get; set; }
        public virtual List<prenotazionisconti>? prenotazionisconti { get; set; }
        public virtual List<ctrhotelsconti>? ctrhotelsconti { get; set; }

        public scontisupplementi()
        {
            this.prenotazionisconti = new List<prenotazionisconti>();
            this.ctrhotelsconti = new List<ctrhotelsconti>();
        }
    }
}
