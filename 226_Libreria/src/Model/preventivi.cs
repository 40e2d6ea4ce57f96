/*
 * Holds a numbered record for an optional anagrafica, with a required date range, a state string
 * and next-contact details. It owns a preventivistorico list, which the constructor creates empty.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella preventivi
    /// </summary>
    public class preventivi
    {
        public int Id { get; set; }
        public int? IdAnagrafica { get; set; }
        public int Progressivo { get; set; }
        public string Descrizione { get; set; }
        public string Stato { get; set; }
        public DateTime DataInizio { get; set; }
        public DateTime DataFine { get; set; }
        /// <summary>
        /// The next-contact date and time are separate nullable fields, so either can be set
        /// without the other.
        /// </summary>
        public DateTime? DataProssimoContatto { get; set; }
        public TimeSpan? OraProssimoContatto { get; set; }
        public string TipoProssimoContatto { get; set; }
        public virtual anagrafica anagrafica { get; set; }
        public virtual List<preventivistorico>? preventivistorico { get; set; }

        public preventivi()
        {
            this.preventivistorico = new List<preventivistorico>();
        }
    }
}
