/*
 * Flat holder with no logic for one exported document. Because the column order follows the
 * property order, moving or adding a property changes the export layout. The stay dates, customer,
 * channel, market, Pax and ImportoSoggiorno are nullable, so a document may leave them empty.
 */
namespace RiepilogoFatturato.Model
{
    /// <summary>
    /// One exported document; its public properties are the CSV columns, in this order.
    /// </summary>
    public class EsportazioneDati
    {
        public DateTime DataDocumento { get; set; }
        public string EstremiDocumento { get; set; }
        public string Descrizione { get; set; }
        public string Voucher { get; set; }
        public DateTime? DataArrivo { get; set; }
        public DateTime? DataPartenza { get; set; }
        public int? CodiceClifor { get; set; }
        public string DescrizioneClifor { get; set; }
        public int? IdCanale { get; set; }
        public string DescrizioneCanale { get; set; }
        public int? IdMercato { get; set; }
        public string DescrizioneMercato { get; set; }
        public short? Pax { get; set; }
        public decimal? ImportoSoggiorno { get; set; }
    }
}
