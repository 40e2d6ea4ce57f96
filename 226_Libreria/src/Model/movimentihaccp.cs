/*
 * Entity Framework entity for the movimentihaccp table, holding ten nullable quantities for an
 * optional deposito row and an optional articoli row.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella movimentihaccp
    /// </summary>
    public class movimentihaccp
    {
        public int Id { get; set; }
        public int? IdDeposito { get; set; }
        public int? IdArticoli { get; set; }
        /// <summary>
        /// The ten reparto slots are separate columns, not a list, so an eleventh slot needs a new
        /// property and a schema change; a null slot is distinct from zero.
        /// </summary>
        public decimal? QuantitaReparto01 { get; set; }
        public decimal? QuantitaReparto02 { get; set; }
        public decimal? QuantitaReparto03 { get; set; }
        public decimal? QuantitaReparto04 { get; set; }
        public decimal? QuantitaReparto05 { get; set; }
        public decimal? QuantitaReparto06 { get; set; }
        public decimal? QuantitaReparto07 { get; set; }
        public decimal? QuantitaReparto08 { get; set; }
        public decimal? QuantitaReparto09 { get; set; }
        public decimal? QuantitaReparto10 { get; set; }
        public virtual deposito deposito { get; set; }
        public virtual articoli articoli { get; set; }
    }
}
