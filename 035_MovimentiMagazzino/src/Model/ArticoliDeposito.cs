/*
 * Plain record with no change notifications, keyed by IdArticolo and IdDeposito. IdTaglia,
 * IdVariante and IdColore are nullable, so a row may point to the article alone.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace MovimentiMagazzino.Model
{
    public class Articolideposito
    {
        public int Id { get; set; }

        public int IdArticolo { get; set; }

        public int? IdTaglia { get; set; }

        public int? IdVariante { get; set; }

        public int? IdColore { get; set; }

        public int IdDeposito { get; set; }

        /// <summary>
        /// ScortaMinima and LottoRiordino are nullable, so null means not set rather than zero.
        /// </summary>
        public decimal? ScortaMinima { get; set; }        

        public decimal? LottoRiordino { get; set; }

        public string? Ubicazione { get; set; }
    }
}
