/*
 * Bundles one Aziende, one Dipendenti and a DallaData to AllaData range.
 */
namespace GPCalcoloDati.Model
{
    public class GPCalcoloDati
    {
        public Aziende Azienda { get; set; }
        public Dipendenti Dipendente { get; set; }
        public DateTime DallaData { get; set; }
        public DateTime AllaData { get; set; }
    }
}
