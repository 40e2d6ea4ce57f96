/*
 * Lookup row in which both Id and Descrizione are nullable, so either one may be absent.
 */
namespace MovimentiMagazzino.Model
{
    public class Causalitrasporto
    {
        public int? Id { get; set; }

        public string? Descrizione { get; set; }
    }
}
