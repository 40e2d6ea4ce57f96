/*
 * Plain in-memory branch record copied to and from tababicab rows, keyed by Id and located by its
 * ABI and CAB codes.
 */
namespace Banche.Model
{
    public class Filiali
    {
        public int Id { get; set; }
        public int Abi { get; set; }
        public int Cab { get; set; }
        public string Filiale { get; set; }
        public string Indirizzo { get; set; }
        public string Localita { get; set; }
        public int Cap { get; set; }
        public string Provincia { get; set; }
        public string Stato { get; set; }
    }
}
