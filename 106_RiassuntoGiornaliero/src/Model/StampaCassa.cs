/*
 * Plain output row of cash amounts for one document type; every amount is a nullable decimal, so
 * an empty cell stays null rather than 0.
 */
namespace RiassuntoGiornaliero.Model
{
    public class StampaCassa
    {
        public string TipoDocumento { get; set; }
        public string Descrizione { get; set; }
        public decimal? Entrate { get; set; }
        public decimal? Uscite { get; set; }
        public decimal? FuoriCassa { get; set; }
        public decimal? DaFatturare { get; set; }
        public decimal? NonPagato { get; set; }
        public decimal? Acconti { get; set; }
        public decimal? DiCuiCaparre { get; set; }
    }
}
