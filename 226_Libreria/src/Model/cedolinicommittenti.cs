/*
 * Holds one cedolinicommittenti row with Anno and Mese ints, two codice fiscale strings, a short
 * IdAziende and a reference to aziende. It also has a tributicommittenti collection that the
 * constructor starts empty.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella cedolinicommittenti
    /// </summary>
    public class cedolinicommittenti
    {
        public int Id { get; set; }
        public short IdAziende { get; set; }
        public decimal? ImponibileFiscale { get; set; }
        public decimal? OreRetribuite { get; set; }
        public decimal? RetribuzioniCollegate { get; set; }
        public decimal? OreCollegate { get; set; }
        public int Anno { get; set; }
        public int Mese { get; set; }
        public string CodiceFiscaleCommittente { get; set; }
        /// <summary>
        /// A plain int with no cedolini navigation in this class, so EF treats it as a column
        /// value, not as a relationship.
        /// </summary>
        public int IdCedolini { get; set; }
        public string CodiceFiscaleDipendente { get; set; }
        public virtual List<tributicommittenti>? tributicommittenti { get; set; }
        public virtual aziende aziende { get; set; }

        public cedolinicommittenti()
        {
            this.tributicommittenti = new List<tributicommittenti>();
        }
    }
}
