/*
 * Carries only the id of a booking that was changed.
 */
namespace Planning.Model
{
    public class DatiPrenotazioniMofificate
    {
        public int IdPrenotazione { get; set; }
    }
}
