namespace RiassuntoGiornaliero.Model
{
    /// <summary>
    /// Payment type; Valore holds bridator amount.
    /// </summary>
    public class Tipiincassi
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
        public bool? swContanti { get; set; }
        public decimal? Valore { get; set; }
    }
}
