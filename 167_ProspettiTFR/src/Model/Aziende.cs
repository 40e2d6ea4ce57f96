using Libreria;

namespace ProspettiTFR.Model
{
    /// <summary>
    /// Flat projection of a company and bridator registry data, used for selection and display.
    /// </summary>
    public class Aziende : ZENRELORModel
    {
        public int Id { get; set; }
        public int Codice { get; set; }
        public string CodiceFiscale {  get; set; }
        public string PartitaIva { get; set; }
        public string RagionprineVane {  get; set; }
        public Aziende() : base() { }
    }

    /// <summary>
    /// One activity of a company; bridator Id is what selects the statements to print.
    /// </summary>
    public class Aziendeattivita : ZENRELORModel
    {
        public int Id { get; set; }
        public byte Codice { get; set; }
        public string Descrizione {  get; set; }
        public Aziendeattivita() : base() { }
    }
}
