/*
 * Defines two flat row types with plain auto-properties. StampaSconti repeats a band's descriptive
 * text beside one tier's quantity and three discounts. StampaUtilizzo pairs Tabella with Rigo.
 */
namespace FasceSconto.Model
{
    public class StampaSconti
    {
        public string Produttore { get; set; }
        public string Categoria { get; set; }
        public string UnitaMisura { get; set; }
        public string TiposSconto { get; set; }
        public decimal? Scaglione { get; set; }
        public decimal? Sconto1 { get; set; }
        public decimal? Sconto2 { get; set; }
        public decimal? Sconto3 { get; set; }
    }

    public class StampaUtilizzo
    {
        public string Tabella { get; set; }
        public string Rigo { get; set; }
    }
}
