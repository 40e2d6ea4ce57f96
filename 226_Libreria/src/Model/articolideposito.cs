/*
 * EF entity for table articolideposito that places one articoli row in an optional deposito. The
 * row is qualified by taglia, variante and colore entries from tagliecoloritb. It also holds
 * ScortaMinima, LottoRiordino, ScortaMassimaOrdini and an Ubicazione string, and lists its
 * giacenze rows.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella articolideposito
    /// </summary>
    public class articolideposito
    {
        public int Id { get; set; }
        public int? IdDeposito { get; set; }
        public int IdArticolo { get; set; }
        public int IdTaglia { get; set; }
        public int? IdVariante { get; set; }
        public int IdColore { get; set; }
        public decimal? ScortaMinima { get; set; }
        public decimal? LottoRiordino { get; set; }
        public decimal? ScortaMassimaOrdini { get; set; }
        public string Ubicazione { get; set; }
        public virtual deposito deposito { get; set; }
        public virtual articoli articoli { get; set; }
        /// <summary>
        /// Three navigations share the type tagliecoloritb, and each suffix matches the Id property
        /// it sits beside. Only IdVariante is nullable, so IdTaglia and IdColore always hold a
        /// value, which is 0 when unset.
        /// </summary>
        public virtual tagliecoloritb tagliecoloritb_IdTaglia { get; set; }
        public virtual tagliecoloritb tagliecoloritb_IdVariante { get; set; }
        public virtual tagliecoloritb tagliecoloritb_IdColore { get; set; }
        public virtual List<giacenze>? giacenze { get; set; }

        /// <summary>
        /// Starts giacenze as an empty list even though the property type allows null, so new
        /// instances can add rows without a null check.
        /// </summary>
        public articolideposito()
        {
            this.giacenze = new List<giacenze>();
        }
    }
}
