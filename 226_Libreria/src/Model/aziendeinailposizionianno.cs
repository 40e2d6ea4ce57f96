/*
 * Holds one per-year row with an int key IdInailPosizioni, a short Anno and a navigation to
 * aziendeinailposizioni. It has no constructor and no logic.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella aziendeinailposizionianno
    /// </summary>
    public class aziendeinailposizionianno
    {
        public int Id { get; set; }
        public int IdInailPosizioni { get; set; }
        /// <summary>
        /// These decimals are nullable, so C# arithmetic on an unset one gives null. For example, a
        /// null Tasso times 1000 is null, not 0.
        /// </summary>
        public decimal? Tasso { get; set; }
        public decimal? TassoSilicosiAsbestosi { get; set; }
        public decimal? AgevolazionePerc { get; set; }
        public decimal? ImportoAnticipato { get; set; }
        public decimal? ImportoPresunto { get; set; }
        public decimal? RetribuzioniAggiuntiva { get; set; }
        public decimal? RiduzioneL1472013 { get; set; }
        public short Anno { get; set; }
        public virtual aziendeinailposizioni aziendeinailposizioni { get; set; }
    }
}
