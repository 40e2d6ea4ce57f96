/*
 * Records an item to bill by joining a required agenda entry, a required clientiinterno and a
 * required article with a Quantita and a Valore. Quantity and value are nullable, so null stays
 * distinct from zero.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella dafatturare
    /// </summary>
    public class dafatturare
    {
        public int Id { get; set; }
        public int IdAgenda { get; set; }
        public int IdClientiInterno { get; set; }
        public int IdArticolo { get; set; }
        public decimal? Quantita { get; set; }
        public decimal? Valore { get; set; }
        public virtual agenda agenda { get; set; }
        public virtual clientiinterno clientiinterno { get; set; }
        public virtual articoli articoli { get; set; }
    }
}
