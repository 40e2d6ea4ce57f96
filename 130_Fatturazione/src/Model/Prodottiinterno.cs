using System;
using System.Collections.ObjectModel;

namespace Fatturazione.Model
{
    /// <summary>
    /// A product of a client to bill: its licence (amount, billing date, already billed) and the
    /// fees due in the period.
    /// </summary>
    public class Prodottiinterno
    {
        public int Id { get; set; }
        public int IdArticoli { get; set; }
        public int? IdArticoliFatturazione { get; set; }
        public string DescrizioneArticolo { get; set; }
        public decimal? ImportoLicenza { get; set; }
        public DateTime? DataFatturazioneLicenza { get; set; }
        public bool? swFatturato { get; set; }
        public ObservableCollection<Prodotticanoni> ListaCanoni { get; set; } = new ObservableCollection<Prodotticanoni>();
    }
}
