/*
 * EF entity for table aziendeinailartigiani attached to an optional aziendeinailposizioni row. It
 * holds Premio, RiduzioneL1472013, CodiceFiscale, an optional DataInizio–DataFine range and
 * RetribuzioneConvenzionale. Its aziendeinailartigianianno rows repeat those three value columns
 * with an Anno.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella aziendeinailartigiani
    /// </summary>
    public class aziendeinailartigiani
    {
        public int Id { get; set; }
        public int? IdInailPosizioni { get; set; }
        public decimal? Premio { get; set; }
        public decimal? RiduzioneL1472013 { get; set; }
        public string CodiceFiscale { get; set; }
        public DateTime? DataInizio { get; set; }
        public DateTime? DataFine { get; set; }
        /// <summary>
        /// RetribuzioneConvenzionale is an int?, unlike the decimal Premio, so it stores whole
        /// values only.
        /// </summary>
        public int? RetribuzioneConvenzionale { get; set; }
        public virtual aziendeinailposizioni aziendeinailposizioni { get; set; }
        public virtual List<inail10smartigiani>? inail10smartigiani { get; set; }
        public virtual List<aziendeinailartigianianno>? aziendeinailartigianianno { get; set; }

        /// <summary>
        /// Starts both collections empty so child rows can be added before saving.
        /// </summary>
        public aziendeinailartigiani()
        {
            this.inail10smartigiani = new List<inail10smartigiani>();
            this.aziendeinailartigianianno = new List<aziendeinailartigianianno>();
        }
    }
}
