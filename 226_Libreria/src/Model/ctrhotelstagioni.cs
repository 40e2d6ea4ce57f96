/*
 * Holds a hotel contract season: its name, release settings, an optional cancellation policy and
 * an optional ctrhotelriferimenti parent. It is also the parent of six child collections: prices,
 * charges, discounts, dates, room types and service prices. Each of those children points back to
 * the season through its own key.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella ctrhotelstagioni
    /// </summary>
    public class ctrhotelstagioni
    {
        public int Id { get; set; }
        public int? IdCancellationPolicy { get; set; }
        public int? IdCtrHotelRiferimenti { get; set; }
        public string Stagione { get; set; }
        /// <summary>
        /// The byte? type limits this to 0–255 or null, so a release of 300 days cannot be stored.
        /// The int? GiorniRelease on ctrhoteltipologie has no such limit.
        /// </summary>
        public byte? GiorniRelease { get; set; }
        public DateTime? DataRelease { get; set; }
        public virtual cancellationpolicy cancellationpolicy { get; set; }
        public virtual List<ctrhotelprezzipda>? ctrhotelprezzipda { get; set; }
        public virtual List<ctrhoteladdebiti>? ctrhoteladdebiti { get; set; }
        public virtual ctrhotelriferimenti ctrhotelriferimenti { get; set; }
        public virtual List<ctrhotelsconti>? ctrhotelsconti { get; set; }
        public virtual List<ctrhoteldate>? ctrhoteldate { get; set; }
        public virtual List<ctrhoteltipologie>? ctrhoteltipologie { get; set; }
        public virtual List<ctrhotelprezziservizi>? ctrhotelprezziservizi { get; set; }

        /// <summary>
        /// Starts all six child lists empty, so a new season can take children with Add and needs
        /// no null check. The setters still let a caller replace a list with null.
        /// </summary>
        public ctrhotelstagioni()
        {
            this.ctrhotelprezzipda = new List<ctrhotelprezzipda>();
            this.ctrhoteladdebiti = new List<ctrhoteladdebiti>();
            this.ctrhotelsconti = new List<ctrhotelsconti>();
            this.ctrhoteldate = new List<ctrhoteldate>();
            this.ctrhoteltipologie = new List<ctrhoteltipologie>();
            this.ctrhotelprezziservizi = new List<ctrhotelprezziservizi>();
        }
    }
}
