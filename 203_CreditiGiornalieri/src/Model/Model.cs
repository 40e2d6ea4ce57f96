using Libreria;
using System;

namespace CreditiGiornalieri.Model
{
    // The hotel's charge is LibreriaHotel's; the part names it under its own namespace.
    public class Addebiti : LibreriaHotel.Model.Addebiti { }

    /// <summary>
    /// A guest in house on the day of the print, with that day's charges (LibreriaHotel's
    /// recipient) and what the tourist tax of the night needs.
    /// </summary>
    public class Destinatari : LibreriaHotel.Model.Destinatari
    {
        private decimal? totaletaxsogg;
        public decimal? TotaleTaxSogg { get { return totaletaxsogg; } set { totaletaxsogg = value; OnPropertyChanged(nameof(TotaleTaxSogg)); } }
        public bool? swTassaSoggiornoManuale { get; set; }
        public string EsenzioneTassaSoggiorno { get; set; }
        public DateTime? DecorrenzaEsenzioneTassaSoggiorno { get; set; }
        public DateTime? DataPrenotazione { get; set; }
    }

    /// <summary>
    /// One board row of the summary (guests and stay value), or one of its two total rows.
    /// </summary>
    public class RiepilogoArrangiamenti : ZENRELORModel
    {
        private string arrangiamento;
        private string descrizione;
        private int quantita;
        private decimal valore;

        public string Arrangiamento { get { return arrangiamento; } set { arrangiamento = value; OnPropertyChanged(nameof(Arrangiamento)); } }
        public string Descrizione { get { return descrizione; } set { descrizione = value; OnPropertyChanged(nameof(Descrizione)); } }
        public int Quantita { get { return quantita; } set { quantita = value; OnPropertyChanged(nameof(Quantita)); } }
        public decimal Valore { get { return valore; } set { valore = value; OnPropertyChanged(nameof(Valore)); } }
    }
}
