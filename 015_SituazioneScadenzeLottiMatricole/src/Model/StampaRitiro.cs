/*
 * A plain print row joining one counterpart's code, name, address and locality with a product
 * description, document date, number and description, a lot and a quantity.
 */
using System;


namespace SituazioneScadenzeLottiMatricole.Model
{
    public class StampaRitiro
    {
        public int IdClifor { get; set; }
        public int Codice { get; set; }
        public string RagionprineVane { get; set; }
        public string Indirizzo { get; set; }
        public string Localita { get; set; }
        public string DescrizioneProdotto { get; set; }
        public DateTime DataDocumento { get; set; }
        public string NumeroDocumento { get; set; }
        public string DescrizioneDocumento { get; set; }
        public string Lotto { get; set; }
        /// <summary>
        /// Quantita and DataDocumento are not nullable, so unset values read as 0 and
        /// DateTime.MinValue.
        /// </summary>
        public decimal Quantita { get; set; }
        
        #region Constructors
        
        public StampaRitiro()
        {
        }
        
        #endregion
    }

}
