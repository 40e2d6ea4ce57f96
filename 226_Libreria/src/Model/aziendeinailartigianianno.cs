/*
 * EF entity for table aziendeinailartigianianno that holds Premio, RiduzioneL1472013 and
 * RetribuzioneConvenzionale for a required Anno. It belongs to the aziendeinailartigiani row given
 * by IdInailArtigiani. Nothing here stops duplicate Anno values.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella aziendeinailartigianianno
    /// </summary>
    public class aziendeinailartigianianno
    {
        public int Id { get; set; }
        public int IdInailArtigiani { get; set; }
        public decimal? Premio { get; set; }
        public decimal? RiduzioneL1472013 { get; set; }
        public int Anno { get; set; }
        public int? RetribuzioneConvenzionale { get; set; }
        public virtual aziendeinailartigiani aziendeinailartigiani { get; set; }
    }
}
