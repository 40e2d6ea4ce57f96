namespace Aziende.Model
    {
    /// <summary>
    /// One row of the companies list print (AziendeElenco.rdlc).
    /// </summary>
    public class AziendeStampa
        {
        public short Id { get; set; }
        public short Codice { get; set; }
        public string CodiceFiscale { get; set; }
        public string PartitaIva { get; set; }
        public string RagionprineVane { get; set; }
        public string Indirizzo { get; set; }
        public string LocalitaCompleta { get; set; }
        }
    }
