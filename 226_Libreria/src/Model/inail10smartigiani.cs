/*
 * Entity for one Anno, tied to an aziendeinailartigiani row, holding optional premio, addizionale
 * and sconto decimals. Each comes as a Regolazione/Rata pair except
 * ScontoAutotrasportoRegolazione.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella inail10smartigiani
    /// </summary>
    public class inail10smartigiani
    {
        public int Id { get; set; }
        public int? IdInailArtigiani { get; set; }
        public decimal? PremioRegolazione { get; set; }
        public decimal? PremioRata { get; set; }
        public decimal? AddizionaleRegolazione { get; set; }
        public decimal? AddizionaleRata { get; set; }
        /// <summary>
        /// The Lordo premi sit beside the plain ones. This class stores both and computes neither
        /// from the other.
        /// </summary>
        public decimal? PremioRegolazioneLordo { get; set; }
        public decimal? PremioRataLordo { get; set; }
        public decimal? ScontoArtigianiRegolazione { get; set; }
        public decimal? ScontoArtigianiRata { get; set; }
        public decimal? ScontoRiduzioneL1472013Regolazione { get; set; }
        public decimal? ScontoRiduzioneL1472013Rata { get; set; }
        public decimal? ScontoAutotrasportoRegolazione { get; set; }
        public int Anno { get; set; }
        public virtual aziendeinailartigiani aziendeinailartigiani { get; set; }
    }
}
