/*
 * Entity Framework row for one line of a primanota entry, placed by Rigo and carrying ImportoDare
 * and ImportoAvere against a scheda, with optional rateo dates and links to clifor and
 * schedecontabili.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella primanotaconti
    /// </summary>
    public class primanotaconti
    {
        public int Id { get; set; }
        public DateTime? DataInizioRateo { get; set; }
        public DateTime? DataFineRateo { get; set; }
        public string CalcoloDateRateiRisconti { get; set; }
        public bool? swRateoRiscontoNoContabilita { get; set; }
        public int? IdSchedaClifor { get; set; }
        public int? IdSchedaSchedaContabile { get; set; }
        /// <summary>
        /// Nullable, so a line may exist without a parent entry, and its primanota navigation is
        /// then null.
        /// </summary>
        public int? IdPrimaNota { get; set; }
        /// <summary>
        /// Both amounts are decimal?, so ImportoDare - ImportoAvere is null if either side is null;
        /// with 50 and null it gives 50 only after each side is coalesced with ?? 0.
        /// </summary>
        public decimal? ImportoDare { get; set; }
        public decimal? ImportoAvere { get; set; }
        public string TipoConto { get; set; }
        /// <summary>
        /// IdScheda and Rigo are non-nullable ints and read 0 on a new line until set.
        /// </summary>
        public int IdScheda { get; set; }
        public int Rigo { get; set; }
        public int? NumeroGiornaleBollato { get; set; }
        public virtual clifor clifor { get; set; }
        public virtual List<rateirisconti>? rateirisconti { get; set; }
        public virtual List<partiteincassi>? partiteincassi { get; set; }
        public virtual List<movimenticosti>? movimenticosti { get; set; }
        public virtual schedecontabili schedecontabili { get; set; }
        public virtual primanota primanota { get; set; }

        /// <summary>
        /// Starts the rateirisconti, partiteincassi and movimenticosti lists empty, so children can
        /// be attached to a new line directly.
        /// </summary>
        public primanotaconti()
        {
            this.rateirisconti = new List<rateirisconti>();
            this.partiteincassi = new List<partiteincassi>();
            this.movimenticosti = new List<movimenticosti>();
        }
    }
}
