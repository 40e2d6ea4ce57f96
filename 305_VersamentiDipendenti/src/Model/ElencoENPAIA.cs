/*
 * Carries one row for the ENPAIA text file, all as strings. FileENPAIA joins these fields in
 * declaration order, padding only CODFISC to 16 and ANNORIF to 4 characters.
 */
namespace VersamentiDipendenti.Model
{
    public class ElencoENPAIA
    {
        public string CODFISC { get; set; }
        public string PROGRDIP { get; set; }
        public string TIPORETR { get; set; }
        public string MGDAL { get; set; }
        public string MGAL { get; set; }
        public string ALIQUOTA { get; set; }
        public string RETRIBU { get; set; }
        public string OCCASIO { get; set; }
        public string FIGURAT { get; set; }
        public string ANNORIF { get; set; }
        public ElencoENPAIA()
        {

        }

    }
}
