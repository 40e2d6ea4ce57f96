/*
 * Plain record linking an IdArticolo to an IdDeposito, with optional IdTaglia, IdVariante and
 * IdColore, nullable stock thresholds and an Ubicazione string; it has no validation or change
 * notification.
 */
namespace Articoli.Model
{
    public class Articolideposito
    {
        public int Id { get; set; }
        public int IdArticolo { get; set; }
        public int? IdTaglia { get; set; }
        public int? IdVariante { get; set; }
        public int? IdColore { get; set; }
        public int IdDeposito { get; set; }
        public decimal? ScortaMinima { get; set; }
        public decimal? LottoRiordino { get; set; }
        public string Ubicazione { get; set; }

    }

}
