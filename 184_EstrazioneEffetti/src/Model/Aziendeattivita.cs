using Libreria;

namespace EstrazioneEffetti.Model
{
    /// <summary>
    /// Accounting activity of the company; Codice is part of the RIBA and RID file numbering key.
    /// </summary>
    public class Aziendeattivita : ZENRELORModel
    {
        public int Id { get; set; }
        public byte Codice { get; set; }
        public string Descrizione { get; set; }
    }
}
