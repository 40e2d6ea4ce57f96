namespace Fatturato.Model
{
    /// <summary>
    /// An agent for the agent filter and the report header, with the name of its registry.
    /// </summary>
    public class ListaAgenti
    {
        public int Id { get; set; }
        public int Codice { get; set; }
        public string RagionprineVane { get; set; }
        public string DescrizioneInterna { get; set; }
    }
}
