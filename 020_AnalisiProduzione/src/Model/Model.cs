using System;
using System.Collections.ObjectModel;

namespace AnalisiProduzione.Model
{
    /// <summary>
    /// A department; TipoProduzione 1 is accommodation.
    /// </summary>
    public class Reparti
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
        public byte TipoProduzione { get; set; }
        public int? IdParent { get; set; }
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
    /// A goods group.
    /// </summary>
    public class Gruppimerce
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
    }

    /// <summary>
    /// A sales channel (Tipo C) or market (Tipo M).
    /// </summary>
    public class Canali
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
        public string Tipo { get; set; }
    }

    /// <summary>
    /// The hotel customer of LibreriaHotel, under the name this part's provider uses.
    /// </summary>
    public class Clifor : LibreriaHotel.Model.Clifor
    {
    }

    /// <summary>
    /// The property of LibreriaHotel; Id 0 is the "TUTTE" entry that the view model adds.
    /// </summary>
    public class Strutturericettive : LibreriaHotel.Model.Strutturericettive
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
        public int IdCanale { get; set; }
        public int IdSoggetto { get; set; }
    }

    /// <summary>
    /// One channel and customer of the production analysis.
    /// </summary>
    public class StampaCanale
    {
        public int IdCanale { get; set; }
        public string DescrizioneCanale { get; set; }
        public int IdSoggetto { get; set; }
        public string DescrizioneSoggetto { get; set; }
        public int CodiceSoggetto { get; set; }
        public decimal Prodotto { get; set; }
        public decimal ProdottoPercentuale { get; set; }
        public decimal ProdottoPercentualeRelativa { get; set; }
        public decimal ProdottoAP { get; set; }
        public decimal ProdottoPercentualeAP { get; set; }
        public decimal Camere { get; set; }
        public decimal CamerePercentuale { get; set; }
        public decimal CamerePercentualeRelativa { get; set; }
        public decimal CamereAP { get; set; }
        public decimal CamerePercentualeAP { get; set; }
        public decimal Presenze { get; set; }
        public decimal PresenzePercentuale { get; set; }
        public decimal PresenzePercentualeRelativa { get; set; }
        public decimal PresenzeAP { get; set; }
        public decimal PresenzePercentualeAP { get; set; }
        public decimal Extras { get; set; }
        public decimal ExtrasPercentuale { get; set; }
        public decimal ExtrasAP { get; set; }
        public decimal ExtrasPercentualeAP { get; set; }
    }

    /// <summary>
    /// One charge of the period, with its customer and channel.
    /// </summary>
    public class Addebiti
    {
        public int Id { get; set; }
        public int IdServizi { get; set; }
        public int IdReparto { get; set; }
        public int IdClifor { get; set; }
        public DateTime? DataAddebito { get; set; }
        public decimal Quantita { get; set; }
        public decimal Valore { get; set; }
        public decimal Sconto { get; set; }
        public int? CanaleAddebito { get; set; }
        public int? MercatoAddebito { get; set; }
        public DateTime DataErogazione { get; set; }
        public Reparti Reparto { get; set; }
        public Servizi Servizio { get; set; }
    }

    /// <summary>
    /// One channel and customer of the daily analysis, with each value's share of the grand total
    /// and of its channel.
    /// </summary>
    public class StampaGiornaliera : StampaCanale
    {
        public DateTime Giorno { get; set; }
        public decimal ProdottoServizi { get; set; }
        public decimal ProdottoServiziPercentuale { get; set; }
        public decimal ProdottoServiziPercentualeRelativa { get; set; }
        public decimal Totale { get; set; }
        public decimal TotalePercentuale { get; set; }
        public decimal TotalePercentualeRelativa { get; set; }
    }
}
