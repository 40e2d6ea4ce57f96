/*
 * Flat holder with no logic for one printed document row. Compared with EsportazioneDati it adds
 * IdClifor, Presenze, Tax, Totale, ImportoServizi and the commission percentage and amount, and it
 * has no Voucher. Every value except DataDocumento and the strings is nullable, so the report has
 * to cope with empty fields.
 */
namespace RiepilogoFatturato.Model
{
    /// <summary>
    /// One document of the revenue summary, as the report prints it.
    /// </summary>
    public class StampaCassa
    {
        public DateTime DataDocumento { get; set; }
        public string EstremiDocumento { get; set; }
        public string Descrizione { get; set; }
        public DateTime? DataArrivo { get; set; }
        public DateTime? DataPartenza { get; set; }
        public int? IdClifor { get; set; }
        public int? CodiceClifor { get; set; }
        public string DescrizioneClifor { get; set; }
        public int? IdCanale { get; set; }
        public string DescrizioneCanale { get; set; }
        public int? IdMercato { get; set; }
        public string DescrizioneMercato { get; set; }
        public short? Pax { get; set; }
        public int? Presenze { get; set; }
        public decimal? Tax { get; set; }
        public decimal? Totale { get; set; }
        public decimal? ImportoSoggiorno { get; set; }
        public decimal? ImportoServizi { get; set; }
        public decimal? PercentualeCommissione { get; set; }
        public decimal? ImportoCommissione { get; set; }
    }
}
