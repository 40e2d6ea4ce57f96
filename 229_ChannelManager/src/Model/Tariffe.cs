/*
 * One day's price for a room type and arrangiamento, with setters that raise change notifications.
 * The three id properties and NumeroLetti are auto-properties without notification, so assigning
 * them never refreshes bound views, and they default to 0.
 */
using Libreria;
using System;

namespace ChannelManager.Model
{
    [Serializable]
    public class Tariffe : ZENRELORModel
    {
        private DateTime data;
        private string codicetipologia;
        private string descrizionetipologia;
        private string arrangiamento;
        /// <summary>
        /// Non-nullable decimal, so a price that was never set reads as 0.
        /// </summary>
        private decimal valore;
        
        public DateTime Data { get => data; set { data = value; OnPropertyChanged("Data"); } }
        public string CodiceTipologia { get => codicetipologia; set { codicetipologia = value; OnPropertyChanged("CodiceTipologia"); } }
        public string DescrizioneTipologia { get => descrizionetipologia; set { descrizionetipologia = value; OnPropertyChanged("DescrizioneTipologia"); } }
        public string Arrangiamento { get => arrangiamento; set { arrangiamento = value; OnPropertyChanged("Arrangiamento"); } }
        public decimal Valore { get => valore; set { valore = value; OnPropertyChanged("Valore"); } }
        public int IdCtrHotelPrezzi { get; set; }
        public int IdTipologieRisorse { get; set; }
        public int IdServizi { get; set; }
        public int NumeroLetti { get; set; }
    }
}
