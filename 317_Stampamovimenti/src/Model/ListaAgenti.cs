namespace Stampamovimenti.Model
{
    /// <summary>
    /// An agent for the agent filter, with the data of its customer/supplier record; Idclifor
    /// links it back to that record.
    /// </summary>
    public class ListaAgenti
    {
        public int Id { get; set; }
        public int IdAnagrafica { get; set; }
        public int Codice { get; set; }
        public string RagionprineVane { get; set; }
        public string PartitaIva { get; set; }
        public string CodiceFiscale { get; set; }
        public string RicercaBreve { get; set; }
        public string DescrizioneInterna { get; set; }
        public int Idclifor { get; set; }
    }
}
