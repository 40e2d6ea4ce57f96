/*
 * Entity Framework entity for the moduli table, keyed by a byte Id, with display fields, an
 * optional DataScadenza and four child lists: moduliprofili, profili, tabmenu and moduliattivi.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella moduli
    /// </summary>
    public class moduli
    {
        /// <summary>
        /// A byte key limits the table to 256 distinct Id values, from 0 to 255.
        /// </summary>
        public byte Id { get; set; }
        public string Descrizione { get; set; }
        public string Sigla { get; set; }
        public DateTime? DataScadenza { get; set; }
        public string Icona { get; set; }
        public bool? ModuloSecondario { get; set; }
        public virtual List<moduliprofili>? moduliprofili { get; set; }
        public virtual List<profili>? profili { get; set; }
        public virtual List<tabmenu>? tabmenu { get; set; }
        public virtual List<moduliattivi>? moduliattivi { get; set; }

        /// <summary>
        /// The constructor starts all four lists empty, so code can add children to a new instance
        /// without a null check.
        /// </summary>
        public moduli()
        {
            this.moduliprofili = new List<moduliprofili>();
            this.profili = new List<profili>();
            this.tabmenu = new List<tabmenu>();
            this.moduliattivi = new List<moduliattivi>();
        }
    }
}
