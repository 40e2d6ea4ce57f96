using System;

namespace RinumerazioneProtocolli.Model
{
    /// <summary>
    /// A journal entry to renumber: its protocols (normal and CEE/reverse charge, each with its
    /// bis), the lock, and the register (RegistroIVA) and CEE section (sezionaleCee) of its causal.
    /// </summary>
    public class Primanota
    {
        public int Id { get; set; }
        public DateTime DataRegistrazione { get; set; }
        public int NumeroRegistrazione { get; set; }
        public string CodiceCausale { get; set; }
        public DateTime? DataDocumento { get; set; }
        public string NumeroDocumento { get; set; }
        public string RegistroIVA { get; set; }
        public int? sezionaleCee { get; set; }
        public bool? swProtocolloBloccato { get; set; }
        public int? ProtocolloIva { get; set; }
        public int? ProtocolloIvaBis { get; set; }
        public int? ProtocolloCEEIva { get; set; }
        public int? ProtocolloCEEIvaBis { get; set; }
    }
}
