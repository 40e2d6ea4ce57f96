/*
 * Plain data shapes for a company, with its code and name fields, and for one of its activities,
 * as filled by the provider.
 */
namespace StampaEventi.Model
{
    public class Aziende
    {
        public int Id { get; set; }
        public short Codice { get; set; }
        public string RagionprineVane { get; set; }
        public string Cognome { get; set; }
        public string Nome { get; set; }
    }

    public class Aziendeattivita
    {
        public int Id { get; set; }
        public byte Codice { get; set; }
        public string Descrizione { get; set; }
    }
}
