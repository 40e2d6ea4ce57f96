namespace Situazioneordini.Model
{
    /// <summary>
    /// An article row of the print: LibreriaMagazzino's article row with the sale and purchase
    /// prices, which the stock calculation takes when they are not null.
    /// </summary>
    public class ListaArticoli : LibreriaMagazzino.Model.ListaArticoli
    {
        public decimal? PrezzoVendita { get; set; }

        public decimal? PrezzoAcquisto { get; set; }
    }
}
