/*
 * Flat row that links a resource to its booking description, quantity and room.
 */
namespace Arrivi.Model
{
    #region

    public class ElencoRisorse
    { 
        public int IdRisorsa { get; set; }
        public string DescrizionePrenotazione { get; set; }
        public string DescrizioneRisorsa { get; set; }
        /// <summary>
        /// Quantity may be null when no amount is recorded.
        /// </summary>
        public decimal? Quantita { get; set; }
        public string Camera { get; set; }
    }
    #endregion

}
