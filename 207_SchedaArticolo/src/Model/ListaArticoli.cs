/*
 * Article row from which the user picks the item to print. Its capacity and prices seed the stock
 * calculation, and its code and description head the report.
 */
namespace SchedaArticolo.Model
{
    public class ListaArticoli
    {
        public int Id { get; set; }

        public string Codice { get; set; }

        public short? IdProduttore { get; set; }

        public string Descrizione { get; set; } = null!;

        public string Produttore { get; set; }

        public decimal? Capacita { get; set; }

        public decimal? PrezzoVendita { get; set; }

        public decimal? PrezzoAcquisto { get; set; }
    }
}
