namespace EstrazioneEffetti.Model
{
    /// <summary>
    /// Customer of a bill, with the address, town and direct debit mandate that the slip's print
    /// and bank files carry.
    /// </summary>
    public class ClientiFornitori
    {
        public int Id { get; set; }
        public int Codice { get; set; }
        public string RagionprineVane { get; set; }
        public string CodiceFiscale { get; set; }
        public string PartitaIva { get; set; }
        public string IndirizzoLegale { get; set; }
        public string IndirizzoDomicilio { get; set; }
        public bool? swIndirizzoRibaResidenza { get; set; }
        public int Cap { get; set; }
        public string Citta { get; set; }
        public string Provincia { get; set; }
        public string CodiceISO2 { get; set; }
        public string Localita { get; set; }
        public string TipologiaRid { get; set; }
        public string MandatoRid { get; set; }
        public DateTime? SottoscrizioneMandatoRid { get; set; }
        public string Bic { get; set; }
    }
}
