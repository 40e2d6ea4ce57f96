namespace InterrogazioneListini.Model
{
    /// <summary>
    /// A row of the price list print: the article and up to four prices (price lists, the last
    /// cost or the discounts, as the print options say).
    /// </summary>
    public class ListaStampa
    {
        public int IdArticolo { get; set; }
        public string Codice { get; set; }
        public string Produttore { get; set; }
        public string Descrizione { get; set; }
        public string UnitaMisura { get; set; }
        public decimal? Prezzo01 { get; set; }
        public decimal? Prezzo02 { get; set; }
        public decimal? Prezzo03 { get; set; }
        public decimal? Prezzo04 { get; set; }
    }
}
