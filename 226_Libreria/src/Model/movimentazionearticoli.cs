/*
 * Entity Framework entity for the movimentazionearticoli table, a child of a required
 * movimentimagazzinoarticoli row that carries an optional Quantita, an optional DataScadenza and
 * an optional referenti link.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella movimentazionearticoli
    /// </summary>
    public class movimentazionearticoli
    {
        public int Id { get; set; }
        /// <summary>
        /// The parent movimentimagazzinoarticoli lists these rows in its movimentazionearticoli
        /// collection.
        /// </summary>
        public int IdMovimentiMagazzinoArticoli { get; set; }
        public int? IdReferente { get; set; }
        public decimal? Quantita { get; set; }
        public DateTime? DataScadenza { get; set; }
        public virtual movimentimagazzinoarticoli movimentimagazzinoarticoli { get; set; }
        public virtual referenti referenti { get; set; }
    }
}
