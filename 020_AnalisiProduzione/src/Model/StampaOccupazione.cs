/*
 * Carries one row per resource for an occupancy printout: room and type codes plus four groups of
 * figures; nothing here computes or links them, so whatever fills this object sets their meaning.
 */
namespace AnalisiProduzione.Model
{
    public class StampaOccupazione
    {
        public int IdRisorsa { get; set; }
        public string CodiceCamera { get; set; }
        public string CodiceTipologia { get; set; }
        public string DescrizioneTipologia { get; set; }
        /// <summary>
        /// Groups 1 to 4 share the same shape: an int quantity, then a decimal value and a decimal
        /// average.
        /// </summary>
        public int Quantita1 { get; set; }
        public decimal Valore1 { get; set; }
        public decimal Media1 { get; set; }
        public int Quantita2 { get; set; }
        public decimal Valore2 { get; set; }
        public decimal Media2 { get; set; }
        public int Quantita3 { get; set; }
        public decimal Valore3 { get; set; }
        public decimal Media3 { get; set; }
        public int Quantita4 { get; set; }
        public decimal Valore4 { get; set; }
        public decimal Media4 { get; set; }
    }
}
