namespace Situazioneordini.Model
{
    /// <summary>
    /// An agent for the agent filter, with the registry data of its customer/supplier; the
    /// description is the internal one, or the company name where that is empty.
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
