/*
 * Plain per-year record for a position referenced by IdInailPosizioni. Rates, amounts and flags
 * are nullable, so a missing value stays distinct from zero or false.
 */
namespace ChiusureAnnuali.Model
{
    public class Aziendeinailposizionianno
    {
        public int Id { get; set; }
        public int IdInailPosizioni { get; set; }
        public short Anno { get; set; }
        public decimal? Tasso { get; set; }
        public decimal? TassoSilicosiAsbestosi { get; set; }
        public decimal? AgevolazionePerc { get; set; }
        public byte? AgevolazioneTipo { get; set; }
        public decimal? ImportoAnticipato { get; set; }
        public decimal? ImportoPresunto { get; set; }
        public decimal? RetribuzioniAggiuntiva { get; set; }
        public bool? swAutotrasportoRiduzioni { get; set; }
    }
}
