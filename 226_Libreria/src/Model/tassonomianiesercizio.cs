/*
 * Places a tassonomiani element in a given year's prospettini layout by row and column, for the
 * current year and the previous one, with optional total rows, a row total and an update flag.
 */
namespace Libreria.Model
{
    public class tassonomianiesercizio
    {
        public int Id { get; set; }
        public int IdTassonomiaNi { get; set; }
        public int Anno { get; set; }
        /// <summary>
        /// Row and column fields are nullable, so an element can exist for a year without a
        /// position; code reading them must handle null.
        /// </summary>
        public int? Riga { get; set; }
        public int? Colonna { get; set; }
        public int? RigaAnnoPrecedente { get; set; }
        public int? ColonnaAnnoPrecedente { get; set; }
        public int? IdProspetto { get; set; }
        public string Tipo { get; set; }
        public int? RigaTotale { get; set; }
        public int? RigaTotaleAnnoPrecedente { get; set; }
        public int? TotaleRigo { get; set; }
        public bool? swAggiorna { get; set; }
        public virtual tassonomiani tassonomiani { get; set; }
        public virtual prospettini prospettini { get; set; }
    }
}
