/*
 * Links one ctrhotelstagioni season to one scontisupplementi entry with an optional Valore, an
 * optional date window and an optional MinimoNotti. Every column except Id is nullable, so any of
 * these parts may be absent and each end of the window may be open.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella ctrhotelsconti
    /// </summary>
    public class ctrhotelsconti
    {
        public int Id { get; set; }
        public int? IdCtrHotelStagioni { get; set; }
        public int? IdScontiSupplementi { get; set; }
        public decimal? Valore { get; set; }
        public DateTime? DataScontoInizio { get; set; }
        public DateTime? DataScontoFine { get; set; }
        public int? MinimoNotti { get; set; }
        public virtual ctrhotelstagioni ctrhotelstagioni { get; set; }
        public virtual scontisupplementi scontisupplementi { get; set; }
    }
}
