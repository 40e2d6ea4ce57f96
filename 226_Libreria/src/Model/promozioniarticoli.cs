/*
 * Entity Framework row for one line of a promozioni record, which may target a clifor,
 * listinovendita, articoli or gruppimerce row through optional Ids, and carries a price, three
 * Sconto values, two quantities and a ScontoImporto.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella promozioniarticoli
    /// </summary>
    public class promozioniarticoli
    {
        public int Id { get; set; }
        public string TipoSconto { get; set; }
        public int IdPromozioni { get; set; }
        /// <summary>
        /// All four target Ids are nullable, so a line can set any of them, or none.
        /// </summary>
        public int? IdCliente { get; set; }
        public int? IdListinoVendita { get; set; }
        public int? IdArticolo { get; set; }
        public int? IdGruppoMerceologico { get; set; }
        public decimal? PrezzoVendita { get; set; }
        /// <summary>
        /// Each decimal? can be null, and lifted arithmetic makes a whole expression null when any
        /// operand is null, so 10m + Sconto02 is null while Sconto02 is unset.
        /// </summary>
        public decimal? Sconto01 { get; set; }
        public decimal? Sconto02 { get; set; }
        public decimal? Sconto03 { get; set; }
        public decimal? QuantitaPromozione { get; set; }
        public decimal? QuantitaSconto { get; set; }
        public decimal? ScontoImporto { get; set; }
        public virtual promozioni promozioni { get; set; }
        public virtual clifor clifor { get; set; }
        public virtual listinovendita listinovendita { get; set; }
        public virtual articoli articoli { get; set; }
        public virtual gruppimerce gruppimerce { get; set; }
    }
}
