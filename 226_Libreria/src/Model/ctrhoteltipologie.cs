/*
 * Attaches one resource type to a ctrhotelstagioni season with room counts and release settings.
 * It is the parent of the ctrhotelprezzi and prenotazionidettaglio rows for that pairing, and both
 * lists start empty in the constructor.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella ctrhoteltipologie
    /// </summary>
    public class ctrhoteltipologie
    {
        public int Id { get; set; }
        public int? IdTipologieRisorse { get; set; }
        public int? IdCtrHotelStagioni { get; set; }
        /// <summary>
        /// NumeroCamere is byte?, so it tops out at 255. NumeroCamereGarantite is int?, so a
        /// guaranteed count can exceed a total that this field could never hold.
        /// </summary>
        public byte? NumeroCamere { get; set; }
        public int? NumeroCamereGarantite { get; set; }
        public int? ContingenteRelease { get; set; }
        public int? GiorniRelease { get; set; }
        public virtual List<prenotazionidettaglio>? prenotazionidettaglio { get; set; }
        public virtual List<ctrhotelprezzi>? ctrhotelprezzi { get; set; }
        public virtual tipologierisorse tipologierisorse { get; set; }
        public virtual ctrhotelstagioni ctrhotelstagioni { get; set; }

        public ctrhoteltipologie()
        {
            this.prenotazionidettaglio = new List<prenotazionidettaglio>();
            this.ctrhotelprezzi = new List<ctrhotelprezzi>();
        }
    }
}
