/*
 * Check row holding hours beside ticket hours and an authorisation's authorised and unauthorised
 * hours. It stores values only.
 */
namespace AutorizzazioniCIG.Model
{
    public class ControlloCIG
    {
        public string Ticket { get; set; }
        public decimal Ore { get; set; }
        public decimal OreTicket { get; set; }
        public string Autorizzazione { get; set; }
        public decimal OreAutorizzate { get; set; }
        public decimal OreNonAutorizzate { get; set; }
    }
}
