/*
 * Plain data holder for one row, with auto-implemented properties and no change notification; the
 * optional link fields are nullable, so an unset link reads null rather than 0.
 */
namespace LibreriaMagazzino.Model
{
    public class Agentiprovvigioni 
    {

        public int Id { get; set; }
        public int IdAgente { get; set; }
        public int? IdClifor { get; set; }
        public int? IdListinoVendita { get; set; }
        public int? IdArticoli { get; set; }
        public int? IdCategoriaProvvigioni { get; set; }
        public string TipoProvvigione { get; set; }
        /// <summary>
        /// Five Scaglione values pair by number with five Aliquota values; only Aliquota01 is
        /// non-nullable, so it reads 0 when unset while the others read null.
        /// </summary>
        public decimal? Scaglione01 { get; set; }
        public decimal? Scaglione02 { get; set; }
        public decimal? Scaglione03 { get; set; }
        public decimal? Scaglione04 { get; set; }
        public decimal? Scaglione05 { get; set; }
        public decimal Aliquota01 { get; set; }
        public decimal? Aliquota02 { get; set; }
        public decimal? Aliquota03 { get; set; }
        public decimal? Aliquota04 { get; set; }
        public decimal? Aliquota05 { get; set; }

        public short? IdProduttore { get; set; }

    }

}
