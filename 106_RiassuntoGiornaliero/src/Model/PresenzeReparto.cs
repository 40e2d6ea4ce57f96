/*
 * Three plain data shapes. PresenzeReparto counts lodged and external guests, split into adults
 * and children, for one department and optional channel. StampaRepartiPresenze and
 * StampaRepartiCamere share one layout of day, month and year values with their AP counterparts,
 * percentages and a Livello.
 */
namespace RiassuntoGiornaliero.Model
{
    public class PresenzeReparto 
    {
        public int IdReparto { get; set; }
        public string DescrizioneReparto { get; set; }
        public int? IdCanale { get; set; }
        public string DescrizioneCanale { get; set; }
        /// <summary>
        /// Totals are stored apart from the adult and child counts; nothing checks that
        /// NumeroOspitiAlloggiati equals their sum.
        /// </summary>
        public int NumeroOspitiAlloggiati { get; set; }
        public int NumeroAdultiAlloggiati { get; set; }
        public int NumeroBambiniAlloggiati { get; set; }
        public int NumeroOspitiEsterni { get; set; }
        public int NumeroAdultiEsterni { get; set; }
        public int NumeroBambiniEsterni { get; set; }
    }
    
    public class StampaRepartiPresenze 
    {
        public string Descrizione { get; set; }
        public decimal ValoreGiorno { get; set; }
        public decimal ValoreMese { get; set; }
        public decimal ValoreAnno { get; set; }
        public decimal ValoreGiornoAP { get; set; }
        public decimal ValoreMeseAP { get; set; }
        public decimal ValoreAnnoAP { get; set; }
        /// <summary>
        /// Percentages are stored as assigned; this class does not compute them from the values
        /// above.
        /// </summary>
        public decimal PercentualeGiorno { get; set; }
        public decimal PercentualeMese { get; set; }
        public decimal PercentualeAnno { get; set; }
        public int Livello { get; set; }

        public StampaRepartiPresenze()
        {
            // Sets the int default explicitly, so a new row starts at Livello 0.
            Livello = 0;
        }
    }

    public class StampaRepartiCamere
    {
        public string Descrizione { get; set; }
        public decimal ValoreGiorno { get; set; }
        public decimal ValoreMese { get; set; }
        public decimal ValoreAnno { get; set; }
        public decimal ValoreGiornoAP { get; set; }
        public decimal ValoreMeseAP { get; set; }
        public decimal ValoreAnnoAP { get; set; }
        public decimal PercentualeGiorno { get; set; }
        public decimal PercentualeMese { get; set; }
        public decimal PercentualeAnno { get; set; }
        public int Livello { get; set; }

        public StampaRepartiCamere ()
        {
            // Same as StampaRepartiPresenze: Livello starts at 0, which is already the int
            // default.
            Livello = 0;
        }
    }
}
