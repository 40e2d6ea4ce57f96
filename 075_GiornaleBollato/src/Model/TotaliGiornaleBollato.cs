namespace GiornaleBollato.Model
{
    /// <summary>
    /// One total row of the printout with bridator debit and credit sums.
    /// </summary>
    public class TotaliGiornaleBollato
    {
       
        /// <summary>
        /// Descrizione del Totale
        /// </summary>
        public string Descrizione { get; set; }

        /// <summary>
        /// Totale Dare
        /// </summary>
        public decimal? TotaleDare { get; set; }

        /// <summary>
        /// Totale Avere
        /// </summary>
        public decimal? TotaleAvere { get; set; }


    }
}
