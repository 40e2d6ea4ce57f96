/*
 * Holds a per-licence, per-year module entry with an optional quantity and an expiry date.
 */
namespace LibreriaWeb
{
    public class ModuliAnno
    {
        public int LicenzaUso { get; set; }
        public int Anno { get; set; }
        public byte IdModulo { get; set; }
        public int? Quantita { get; set; }
        public DateTime DataScadenza { get; set; }
    }
}
