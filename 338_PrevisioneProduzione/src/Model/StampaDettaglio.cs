using Libreria;
namespace PrevisioneProduzione.Model
{
    /// <summary>
    /// One booking's row of the production forecast, the turnover analysis and the early booking
    /// report: the booking's data, its guests, stays, room nights and rooms, and its amounts (stay,
    /// services, total after deposits, deposits, early booking discount), left empty until a charge
    /// adds to them.
    /// </summary>
    public class StampaDettaglio : ZENRELORModel
    {
        public string Descrizione { get; set; }
        public DateTime? DataArrivo { get; set; }
        public DateTime? DataPartenza { get; set; }
        public DateTime? DataScadenza { get; set; }
        public int? IdClifor { get; set; }
        public int? CodiceClifor { get; set; }
        public int? IdCanale { get; set; }
        public string DescrizioneCanale { get; set; }
        public string DescrizioneMercato { get; set; }
        public string Camera { get; set; }
        public int Progressivo { get; set; }
        public string Voucher { get; set; }
        public int? Pax { get; set; }
        public int? Presenze { get; set; }
        public int? RoomNight { get; set; }
        public int? Room { get; set; }
        public string Arrangiamento { get; set; }
        public decimal? ImportoSoggiorno { get; set; }
        public decimal? ImportoServizi { get; set; }
        public decimal? Totale { get; set; }
        public decimal? Acconto { get; set; }
        public decimal? ScontoEarly { get; set; }
    }

    /// <summary>
    /// One row of the production analysis: a channel and customer (0 where the booking has none),
    /// the stay revenue, room nights and stays summed over their bookings, and each one's share of
    /// the grand total and of its channel's total.
    /// </summary>
    public class StampaCanale
    {
        public int IdCanale { get; set; }
        public string DescrizioneCanale { get; set; }
        public int IdSoggetto { get; set; }
        public int? CodiceSoggetto { get; set; }
        public string DescrizioneSoggetto { get; set; }
        public decimal Prodotto { get; set; }
        public decimal ProdottoPercentuale { get; set; }
        public decimal ProdottoPercentualeRelativa { get; set; }
        public int Camere { get; set; }
        public decimal CamerePercentuale { get; set; }
        public decimal CamerePercentualeRelativa { get; set; }
        public int Presenze { get; set; }
        public decimal PresenzePercentuale { get; set; }
        public decimal PresenzePercentualeRelativa { get; set; }
        public decimal Extras { get; set; }
        public decimal ExtrasPercentuale { get; set; }
    }
}
