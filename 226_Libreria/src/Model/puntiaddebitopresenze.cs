/*
 * Entity Framework row linking, on one Data, a prenotazionicomponenti record to a puntiaddebito
 * record, with both links required ints.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella puntiaddebitopresenze
    /// </summary>
    public class puntiaddebitopresenze
    {
        public int Id { get; set; }
        public int IdComponente { get; set; }
        public int IdPuntiAddebito { get; set; }
        /// <summary>
        /// Non-nullable DateTime, so a row whose date was never set reads as DateTime.MinValue.
        /// </summary>
        public DateTime Data { get; set; }
        public virtual prenotazionicomponenti prenotazionicomponenti { get; set; }
        public virtual puntiaddebito puntiaddebito { get; set; }
    }
}
