using System;

namespace CreazioneOrdini.Model
{
    /// <summary>
    /// Header row of a commitment document; Stato holds bridator status as text.
    /// </summary>
    public class ListaImpegni
    {
        public int Id { get; set; }
        public DateTime DataDocumento { get; set; }
        public string NumeroDocumento { get; set; }
        public string RagionprineVane { get; set; }
        public string Stato { get; set; }
    }
}
