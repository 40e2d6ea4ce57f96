using System;
using System.Collections.ObjectModel;
using System.ComponentModel;

namespace RiepilogoPeriodo.Model
{
    /// <summary>
    /// A department; TipoProduzione 1 is accommodation. Selezione is the tick of the department
    /// filter, and notifies so that the "all" entry can tick the others.
    /// </summary>
    public class Reparti : INotifyPropertyChanged
    {
        public event PropertyChangedEventHandler PropertyChanged;
        public int Id { get; set; }
        public string Descrizione { get; set; }
        public byte TipoProduzione { get; set; }
        public int? IdParent { get; set; }
        public bool? swRicavoMedioSoggiorno { get; set; }
        bool selezione;
        public bool Selezione
        {
            get { return selezione; }
            set { selezione = value; PropertyChanged?.Invoke(this, new PropertyChangedEventArgs("Selezione")); }
        }
    }

    /// <summary>
    /// A service (articoli row) with its board-plan shares by effective date.
    /// </summary>
    public class Servizi
    {
        public int Id { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public string htlTipoServizio { get; set; }
        public bool? htlswIncidenzaSalaBreakfast { get; set; }
        public bool? htlswIncidenzaSalaLunch { get; set; }
        public bool? htlswIncidenzaSalaDinner { get; set; }
        public ObservableCollection<Serviziquote> ListaQuote { get; set; } = new ObservableCollection<Serviziquote>();
    }

    /// <summary>
    /// The per-guest shares of a board plan that go to departments 1..4 from DataDecorrenza on,
    /// and the beverage part of each.
    /// </summary>
    public class Serviziquote
    {
        public DateTime DataDecorrenza { get; set; }
        public decimal? QuotaReparto01 { get; set; }
        public decimal? QuotaReparto02 { get; set; }
        public decimal? QuotaReparto03 { get; set; }
        public decimal? QuotaReparto04 { get; set; }
        public decimal? QuotaBeverageReparto01 { get; set; }
        public decimal? QuotaBeverageReparto02 { get; set; }
        public decimal? QuotaBeverageReparto03 { get; set; }
        public decimal? QuotaBeverageReparto04 { get; set; }
    }

    /// <summary>
    /// A product group (gruppimerce row); IdParent null marks a root group, swFood marks food;
    /// LivelloAggiuntivo is its depth in the tree (roots 1).
    /// </summary>
    public class Gruppimerce
    {
        public int Id { get; set; }
        public int? IdParent { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public bool? swFood { get; set; }
        public int LivelloAggiuntivo { get; set; }
    }

    /// <summary>
    /// A sales channel (canali row).
    /// </summary>
    public class Canali
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
        public string Tipo { get; set; }
    }

    /// <summary>
    /// A property (strutturericettive row).
    /// </summary>
    public class Strutturericettive
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
    }

    /// <summary>
    /// One charge of the period; Totale is Quantita * Valore where the provider sets it.
    /// </summary>
    public class Addebiti
    {
        public int Id { get; set; }
        public int IdServizi { get; set; }
        public int IdReparto { get; set; }
        public DateTime? DataAddebito { get; set; }
        public decimal Quantita { get; set; }
        public decimal Valore { get; set; }
        public decimal Sconto { get; set; }
        public decimal Totale { get; set; }
        public int? CanaleAddebito { get; set; }
        public Servizi Servizio { get; set; }
        public Gruppimerce GruppoMerce { get; set; }
    }

    /// <summary>
    /// Covers served on one day.
    /// </summary>
    public class GPACoperti
    {
        public DateTime DataRegistrazione { get; set; }
        public int Coperti { get; set; }
    }

    /// <summary>
    /// Guests on one board plan on one day.
    /// </summary>
    public class ScorporoArrangiamenti
    {
        public DateTime Data { get; set; }
        public int IdArrangiamento { get; set; }
        public int NumeroOspiti { get; set; }
    }

    /// <summary>
    /// Charges summed for one department, and for one of its channels when IdCanale is set, with
    /// the food and beverage shares moved in from board plans.
    /// </summary>
    public class AddebitiReparto
    {
        public int IdReparto { get; set; }
        public int? IdCanale { get; set; }
        public decimal Valore { get; set; }
        public decimal ValoreFood { get; set; }
        public decimal ValoreBeverage { get; set; }
        public ObservableCollection<AddebitiArrangiamenti> ListaArrangiamenti { get; set; }
        public ObservableCollection<AddebitiGruppimerce> ListaGruppi { get; set; }
    }

    /// <summary>
    /// Charges summed for one board plan.
    /// </summary>
    public class AddebitiArrangiamenti
    {
        public int IdServizi { get; set; }
        public decimal Valore { get; set; }
    }

    /// <summary>
    /// Charges summed for one product group.
    /// </summary>
    public class AddebitiGruppimerce
    {
        public int IdGruppiMerce { get; set; }
        public decimal Valore { get; set; }
    }

    /// <summary>
    /// One row of the period summary; the amount stands in the Valore column of its level.
    /// </summary>
    public class StampaReparti
    {
        public int? IdReparto { get; set; }
        public int? IdCanale { get; set; }
        public int? IdGruppoMerceologico { get; set; }
        public int IdServizio { get; set; }
        public string DescrizioneReparto { get; set; }
        public int Livello { get; set; }
        public int Presenze { get; set; }
        public decimal? Valore { get; set; }
        public decimal? Valore1 { get; set; }
        public decimal? Valore2 { get; set; }
        public decimal? Valore3 { get; set; }
        public decimal? Valore4 { get; set; }
        public decimal? Valore5 { get; set; }
        public decimal? AnnoPrecedente { get; set; }
        public decimal? PercentualeAnnoPrecedente { get; set; }
        public decimal? Budget { get; set; }
        public decimal? PercentualeBudget { get; set; }
        public decimal? ResiduoBudget { get; set; }
    }

    /// <summary>
    /// Charges of one department and channel (0: none) on one day of the comparison.
    /// </summary>
    public class StampaConfronto
    {
        public DateTime Giorno { get; set; }
        public int IdReparto { get; set; }
        public string DescrizioneReparto { get; set; }
        public int IdCanale { get; set; }
        public string DescrizioneCanale { get; set; }
        public decimal Valore { get; set; }
    }

    /// <summary>
    /// Charges of one department and channel (0: none) over the whole period of the comparison.
    /// </summary>
    public class StampaConfrontoTotali
    {
        public int IdReparto { get; set; }
        public string DescrizioneReparto { get; set; }
        public int IdCanale { get; set; }
        public string DescrizioneCanale { get; set; }
        public decimal Valore { get; set; }
    }

    /// <summary>
    /// One day of the department detail: a column for each channel, in order of first appearance,
    /// then the covers.
    /// </summary>
    public class StampaReparto
    {
        public DateTime Giorno { get; set; }
        public decimal? Valore1 { get; set; }
        public decimal? Valore2 { get; set; }
        public decimal? Valore3 { get; set; }
        public decimal? Valore4 { get; set; }
        public decimal? Valore5 { get; set; }
        public decimal? Valore6 { get; set; }
    }

    /// <summary>
    /// Room-nights (total, closed, occupied), guest nights and arrivals of a period.
    /// </summary>
    public class DatiOccupazione : LibreriaHotel.Model.Occupazione
    {
    }
}
