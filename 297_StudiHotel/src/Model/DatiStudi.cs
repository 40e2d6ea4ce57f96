/*
 * Totals for one structure and one year, filled by CaricaDati inside Stampa. Counts are integers
 * and the matching Percentuale fields are decimals; Stampa turns some of them into report
 * parameter strings.
 */
namespace StudiHotel.Model
{
    public class DatiStudi
    {
        public int Arrivi { get; set; }
        public int Presenze { get; set; }
        public int PresenzeGratuite { get; set; }
        public int PresenzeScontate50 { get; set; }
        public decimal PercentualePresenzeGratuite { get; set; }
        public decimal PercentualePresenzeScontate50 { get; set; }
        public int PresenzeBambini { get; set; }
        public decimal PercentualePresenzeBambini { get; set; }
        public int GiorniApertura { get; set; }
        public int GiorniVuoti { get; set; }
        public int PresenzeFinoA3GG { get; set; }
        public int PresenzeOltre3GG { get; set; }
        public decimal PercentualeFinoA3GG { get; set; }
        public decimal PercentualeOltre3GG { get; set; }
        public decimal TotaleRicavi { get; set; }
        public decimal ImportoTassaSoggiorno { get; set; }
    }
}
