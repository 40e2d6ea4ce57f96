/*
 * Entity Framework entity tying a required strutturericettive reference and an optional
 * prenotazionicomponenti reference to a Progressivo number and a Data.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella schedeps
    /// </summary>
    public class schedeps
    {
        public int Id { get; set; }
        /// <summary>
        /// Nullable key, so the prenotazionicomponenti navigation may stay null, while
        /// IdStrutturaRicettiva is always present.
        /// </summary>
        public int? IdPrenotazioniComponenti { get; set; }
        public int IdStrutturaRicettiva { get; set; }
        public int Progressivo { get; set; }
        public DateTime Data { get; set; }
        public virtual prenotazionicomponenti prenotazionicomponenti { get; set; }
        public virtual strutturericettive strutturericettive { get; set; }
    }
}
