using System.Collections.ObjectModel;

namespace AnticipoPrenotazioni.Model
{
    /// <summary>
    /// One booking of the detail print: its dates, customer, channel, room, guests and amounts.
    /// </summary>
    public class StampaDettaglio
    {
        public string Descrizione { get; set; }
        public DateTime DataArrivo { get; set; }
        public DateTime DataPartenza { get; set; }
        public DateTime DataPrenotazione { get; set; }
        public DateTime? DataCancellazione { get; set; }
        public DateTime? DataScadenza { get; set; }
        public int GiorniAnticipo { get; set; }
        public int Progressivo { get; set; }
        public int CodiceClifor { get; set; }
        public string DescrizioneCanale { get; set; }
        public string DescrizioneMercato { get; set; }
        public string Camera { get; set; }
        public string Arrangiamento { get; set; }
        public int? Pax { get; set; }
        public int? Presenze { get; set; }
        public decimal? ImportoSoggiorno { get; set; }
        public decimal? ImportoServizi { get; set; }
        public decimal? Totale { get; set; }
    }

    /// <summary>
    /// One day of the sold-to-date print: rooms sold by the reference date (AC), by today (Oggi)
    /// and by the same date of last year (AP), with their values.
    /// </summary>
    public class StampaVenduto
    {
        public DateTime Data { get; set; }
        public int? QuantitaAC { get; set; }
        public int? QuantitaAP { get; set; }
        public int? QuantitaOggi { get; set; }
        public decimal? ValoreAC { get; set; }
        public decimal? ValoreAP { get; set; }
        public int? Differenza { get; set; }
        public int? DifferenzaOggi { get; set; }
        public decimal? DifferenzaValore { get; set; }
    }

    /// <summary>
    /// One month of the summary sold-to-date print, with its average rates (Rmc) and occupancy.
    /// </summary>
    public class StampaVendutoSintetica
    {
        public int Mese { get; set; }
        public int Anno { get; set; }
        public string DescrizioneMese { get; set; }
        public int? QuantitaAC { get; set; }
        public int? QuantitaAP { get; set; }
        public int? Differenza { get; set; }
        public decimal? ValoreAC { get; set; }
        public decimal? ValoreAP { get; set; }
        public decimal? DifferenzaValore { get; set; }
        public decimal? RmcAC { get; set; }
        public decimal? RmcAP { get; set; }
        public decimal? DifferenzaRmc { get; set; }
        public decimal? PercentualeOccupazioneAC { get; set; }
        public decimal? PercentualeOccupazioneAP { get; set; }
        public decimal? DifferenzaPercentualeOccupazione { get; set; }
    }

    /// <summary>
    /// The room-days open for sale in one month, this year (AC) and last year (AP).
    /// </summary>
    public class CamereDisponibili
    {
        public int Mese { get; set; }
        public int Anno { get; set; }
        public int QuantitaAC { get; set; }
        public int QuantitaAP { get; set; }
    }

    /// <summary>
    /// One row of the analysis prints, by channel and customer (and nation, or day): rooms,
    /// guests and revenue (Prodotto) of this year and last year, and their differences.
    /// </summary>
    public class StampaAnalisi
    {
        public DateTime Data { get; set; }
        public int IdCanale { get; set; }
        public string DescrizioneCanale { get; set; }
        public int IdSoggetto { get; set; }
        public int CodiceSoggetto { get; set; }
        public string DescrizioneSoggetto { get; set; }
        public string CodiceNazione { get; set; }
        public string DescrizioneNazione { get; set; }
        public decimal CamereAC { get; set; }
        public decimal CamereAP { get; set; }
        public decimal DifferenzaCamere { get; set; }
        public decimal PercentualeDifferenzaCamere { get; set; }
        public decimal PresenzeAC { get; set; }
        public decimal PresenzeAP { get; set; }
        public decimal DifferenzaPresenze { get; set; }
        public decimal PercentualeDifferenzaPresenze { get; set; }
        public decimal ProdottoAC { get; set; }
        public decimal ProdottoAP { get; set; }
        public decimal DifferenzaProdotto { get; set; }
        public decimal PercentualeDifferenzaProdotto { get; set; }
    }

    /// <summary>
    /// One month and board of the agency print: revenue, guest-days and rooms, this year and last.
    /// </summary>
    public class StampaAgenzia
    {
        public int Mese { get; set; }
        public string DescrizioneMese { get; set; }
        public int? IdArrangiamento { get; set; }
        public string Arrangiamento { get; set; }
        public string DescrizioneArrangiamento { get; set; }
        public decimal RicavoArrangiamentiAC { get; set; }
        public decimal RicavoArrangiamentiAP { get; set; }
        public int PresenzeAC { get; set; }
        public int PresenzeAP { get; set; }
        public int CamereAC { get; set; }
        public int CamereAP { get; set; }
        public decimal RicavoMedioPresenzaAC { get; set; }
        public decimal RicavoMedioPresenzaAP { get; set; }
        public decimal RicavoMedioCameraAC { get; set; }
        public decimal RicavoMedioCameraAP { get; set; }
    }

    /// <summary>
    /// The guests' nights of one channel, date, room type, occupancy and board, and their value.
    /// </summary>
    public class DatiOccupazione
    {
        public int IdCanale { get; set; }
        public DateTime Data { get; set; }
        public int IdTipologia { get; set; }
        public int TipoOccupazione { get; set; }
        public int TipoArrangiamento { get; set; }
        public int RoomNights { get; set; }
        public decimal Valore { get; set; }
    }

    /// <summary>
    /// One channel and room type of the occupancy print: the average price of a night by board
    /// (first digit: 1 room only, 2 breakfast, 3 half board, 4 full board) and guests (second
    /// digit, 1 to 4), this year (AC) and last year (AP).
    /// </summary>
    public class StampaOccupazione
    {
        public int IdCanale { get; set; }
        public string DescrizioneCanale { get; set; }
        public int IdTipologia { get; set; }
        public string CodiceTipologia { get; set; }
        public string DescrizioneTipologia { get; set; }
        public int OrdineTipologia { get; set; }
        public decimal Valore11AC { get; set; }
        public decimal Valore12AC { get; set; }
        public decimal Valore13AC { get; set; }
        public decimal Valore14AC { get; set; }
        public decimal Valore21AC { get; set; }
        public decimal Valore22AC { get; set; }
        public decimal Valore23AC { get; set; }
        public decimal Valore24AC { get; set; }
        public decimal Valore31AC { get; set; }
        public decimal Valore32AC { get; set; }
        public decimal Valore33AC { get; set; }
        public decimal Valore34AC { get; set; }
        public decimal Valore41AC { get; set; }
        public decimal Valore42AC { get; set; }
        public decimal Valore43AC { get; set; }
        public decimal Valore44AC { get; set; }
        public decimal Valore11AP { get; set; }
        public decimal Valore12AP { get; set; }
        public decimal Valore13AP { get; set; }
        public decimal Valore14AP { get; set; }
        public decimal Valore21AP { get; set; }
        public decimal Valore22AP { get; set; }
        public decimal Valore23AP { get; set; }
        public decimal Valore24AP { get; set; }
        public decimal Valore31AP { get; set; }
        public decimal Valore32AP { get; set; }
        public decimal Valore33AP { get; set; }
        public decimal Valore34AP { get; set; }
        public decimal Valore41AP { get; set; }
        public decimal Valore42AP { get; set; }
        public decimal Valore43AP { get; set; }
        public decimal Valore44AP { get; set; }
    }

    /// <summary>
    /// One day of the management export: rooms occupied and revenue, in all and by room type and
    /// channel.
    /// </summary>
    public class DatiGiornoGT
    {
        public DateTime Data { get; set; }
        public int TotaleOccupazione { get; set; }
        public decimal Revenue { get; set; }
        public ObservableCollection<DatiTipologieGT> ListaTipologie { get; set; }
        public ObservableCollection<DatiCanaliGT> ListaCanali { get; set; }
    }

    public class DatiTipologieGT
    {
        public int Id { get; set; }
        public string Codice { get; set; }
        public int Occupazione { get; set; }
    }

    public class DatiCanaliGT
    {
        public int Id { get; set; }
        public int Occupazione { get; set; }
        public decimal Revenue { get; set; }
    }

    /// <summary>
    /// One day of the forecast workbooks (rooms or suites): rooms occupied, in all and by beds (1
    /// to 5), groups, options, closed rooms and the room revenue.
    /// </summary>
    public class DatiForecastMeltetor
    {
        public DateTime Data { get; set; }
        public int TotaleOccupazione { get; set; }
        public int TotaleGruppi { get; set; }
        public int TotaleOpzioni { get; set; }
        public int Occupazione1 { get; set; }
        public int Occupazione2 { get; set; }
        public int Occupazione3 { get; set; }
        public int Occupazione4 { get; set; }
        public int Occupazione5 { get; set; }
        public decimal RevenueBB { get; set; }
        public int TotaleChiuse { get; set; }
    }
}
