/*
 * Plain per-year company record, keyed by short IdAzienda and Anno, with a nullable amount and two
 * flags.
 */
using Libreria;

namespace ChiusureAnnuali.Model
{
    public class Aziendedatiannuali
    {
        public int Id { get; set; }
        public short IdAzienda { get; set; }
        public short Anno { get; set; }
        public decimal? ImportoAnticipatoInail { get; set; }
        public bool? swComunicazioneIvaAnnuale { get; set; }
        public bool? swModello11Autonomo { get; set; }
    }
}
