/*
 * Holds one demo licence request: a name, an expiry date, a demo type, an email address, the
 * request date and a request type.
 */
namespace LibreriaWeb
{
    public class LicenzeDemo
    {
        public int Id { get; set; }
        public string? RagionprineVane { get; set; }
        public DateTime DataScadenza { get; set; }
        public string? TipoDemo { get; set; }
        public string? IndirizzoEmail { get; set; }
        public DateTime DataRichiesta { get; set; }
        public string? TipoRichiesta { get; set; }

    }
}
