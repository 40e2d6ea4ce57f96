using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella uniemenspaposizione
    /// </summary>
    public class uniemenspaposizione
    {
        public int Id { get; set; }
        public int IdAziendeEnti { get; set; }
        public decimal? RetribuzioneSubLex166 { get; set; }
        public short Anno { get; set; }
        public byte Mese { get; set; }
        public string TipoManodopera { get; set; }
        public int? QuadraturaNumLav { get; set; }
        public bool FlagAutRisPreInt { get; set; }
        public bool DichBeneficiContributivi { get; set; }
        public bool DichTrattQuotaLav { get; set; }
        public bool PiuDi50Dipendenti { get; set; }
        public virtual aziendeenti aziendeenti { get; set; }
        public virtual List<uniemenspadipendenti>? uniemenspadipendenti { get; set; }

        public uniemenspaposizione()
        {
            this.uniemenspadipendenti = new List<uniemenspadipendenti>();
        }
    }
}
