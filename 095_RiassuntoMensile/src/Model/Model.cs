using System;
using System.Collections.ObjectModel;

namespace RiassuntoMensile.Model
{
    /// <summary>
    /// A department; IdParent null marks a top-level one, TipoProduzione 1 is accommodation.
    /// </summary>
    public class Reparti
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
        public byte TipoProduzione { get; set; }
        public int? IdParent { get; set; }
        public bool? swRicavoMedioSoggiorno { get; set; }
    }

    /// <summary>
    /// A service (articoli row) with bridator board-plan shares by effective date.
    /// </summary>
    public class Servizi
    {
        public int Id { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public string htlTipoServizio { get; set; }
        public ObservableCollection<Serviziquote> ListaQuote { get; set; } = new ObservableCollection<Serviziquote>();
    }

    /// <summary>
    /// The per-guest shares of a board plan that go to departments 1..4 from DataDecorrenza on.
    /// </summary>
    public class Serviziquote
    {
        public DateTime DataDecorrenza { get; set; }
        public decimal? QuotaReparto01 { get; set; }
        public decimal? QuotaReparto02 { get; set; }
        public decimal? QuotaReparto03 { get; set; }
        public decimal? QuotaReparto04 { get; set; }
    }

    /// <summary>
    /// A sales channel (canali row of type R).
    /// </summary>
    public class Canali
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
        public string Tipo { get; set; }
    }

    /// <summary>
    /// One charge of the period; its net amount is (Valore - Sconto) * Quantita.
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
        public int? CanaleAddebito { get; set; }
        public Servizi Servizio { get; set; }
    }

    /// <summary>
    /// Charges summed for one department, and for one of its channels when IdCanale is set.
    /// </summary>
    public class AddebitiReparto
    {
        public int IdReparto { get; set; }
        public int? IdCanale { get; set; }
        public decimal Valore { get; set; }
        public ObservableCollection<AddebitiServizio> ListaServizi { get; set; }
    }

    /// <summary>
    /// Charges summed for one service of a department.
    /// </summary>
    public class AddebitiServizio
    {
        public int IdServizi { get; set; }
        public string TipoServizio { get; set; }
        public decimal Valore { get; set; }
    }

    /// <summary>
    /// One row of the monthly summary and of the budget page; the amount stands in the Valore
    /// column of its level.
    /// </summary>
    public class StampaReparti
    {
        public int? IdReparto { get; set; }
        public int? IdCanale { get; set; }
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
    /// A department's budget for one month of one year of a property (budgethotel row).
    /// </summary>
    public class Budgethotel
    {
        public int Id { get; set; }
        public int IdStrutturaRicettiva { get; set; }
        public int IdReparto { get; set; }
        public int Anno { get; set; }
        public int Mese { get; set; }
        public decimal Valore { get; set; }
    }

    /// <summary>
    /// Room-nights (total, closed, occupied), guest nights and arrivals of a period.
    /// </summary>
    public class DatiOccupazione : LibreriaHotel.Model.Occupazione
    {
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
}
