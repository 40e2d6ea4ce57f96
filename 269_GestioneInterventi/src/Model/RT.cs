/*
 * Plain settings holder for an RT device: type, serial number, model, IP address and port (kept as
 * strings), structure id, sezionale, copy count and four boolean options, with no validation or
 * notification.
 */
namespace GestioneInterventi.Model
{
    public class RT
    {
        public string RTTipo { get; set; }
        public string IdStrutturaRicettiva { get; set; }
        public string Sezionale { get; set; }
        public string RTMatricola { get; set; }
        public string RTModello { get; set; }
        public string RTIndirizzoIP { get; set; }
        public string RTPorta { get; set; }
        public int RTNumeroCopie { get; set; }
        public bool RTStampaQuantita { get; set; }
        public bool RTArrotondamento { get; set; }
        public bool RTRidotto { get; set; }
        public bool RTPausa { get; set; }
    }
}
