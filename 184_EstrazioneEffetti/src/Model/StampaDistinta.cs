namespace EstrazioneEffetti.Model
{
    /// <summary>
    /// One bill on the printed slip (Distinta.rdlc); Ordine joins it to its documents.
    /// </summary>
    public class StampaDistinta
    {
        public int Ordine { get; set; }
        public int NumeroEffetto { get; set; }
        public DateTime DataScadenza { get; set; }
        public string TipoEffetto { get; set; }
        public string RagionprineVane { get; set; }
        public string Indirizzo { get; set; }
        public string Localita { get; set; }
        public string PartitaIva { get; set; }
        public string DescrizioneBanca { get; set; }
        public string Abi { get; set; }
        public string Cab { get; set; }
        public decimal ImportoEffetto { get; set; }
    }

    /// <summary>
    /// One document paid by a bill of the printed slip, under the bill's Ordine.
    /// </summary>
    public class StampaDistintaDocumenti
    {
        public int Ordine { get; set; }
        public DateTime DataDocumento { get; set; }
        public string NumeroDocumento { get; set; }
        public decimal ImportoScadenza { get; set; }
    }
}
