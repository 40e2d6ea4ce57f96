/*
 * Plain data row for an agent's commission setting: a required agent key, optional keys for
 * IdClifor, sales price list, article, commission category and producer, a type string, and five
 * tiers of thresholds and rates.
 */
namespace Articoli.Model
{
    public class Agentiprovvigioni
    {
        #region declarations
        #endregion

        #region Metodi
        #endregion

        #region Properties

        public int Id { get; set; }

        public int IdAgente { get; set; }

        public int? IdClifor { get; set; }

        public int? IdListinoVendita { get; set; }

        public int? IdArticoli { get; set; }

        public int? IdCategoriaProvvigioni { get; set; }

        public string TipoProvvigione { get; set; }

        /// <summary>
        /// Scaglione01 to Scaglione05 pair by number with Aliquota01 to Aliquota05.
        /// </summary>
        public decimal? Scaglione01 { get; set; }

        public decimal? Scaglione02 { get; set; }

        public decimal? Scaglione03 { get; set; }

        public decimal? Scaglione04 { get; set; }

        public decimal? Scaglione05 { get; set; }

        /// <summary>
        /// Aliquota01 is the only non-nullable rate, so it reads 0 when unset while the other rates
        /// stay null.
        /// </summary>
        public decimal Aliquota01 { get; set; }

        public decimal? Aliquota02 { get; set; }

        public decimal? Aliquota03 { get; set; }

        public decimal? Aliquota04 { get; set; }

        public decimal? Aliquota05 { get; set; }
        public short? IdProduttore { get; set; }

        #endregion
    }
}
