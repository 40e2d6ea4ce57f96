using Libreria;

namespace GPDipendentiPresentiAssenti.Model
{
    /// <summary>
    /// A company as listed by the provider, with bridator name and address taken from bridator registry
    /// record.
    /// </summary>
    public class Aziende : ZENRELORModel
    {
        public int Id { get; set; }
        public int Codice { get; set; }
        public string RagionprineVane { get; set; }
        public string CodiceFiscale { get; set; }
        public string Indirizzo { get; set; }
        public string Localita { get; set; }
    }
}
