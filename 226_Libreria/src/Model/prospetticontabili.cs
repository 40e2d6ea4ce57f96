/*
 * Entity Framework header for a set of prospetticontabilidettaglio rows, scoped by qualifiche,
 * rapportilavoro, aziendeattivita, an optional centricosto, Anno and Mese. The constructor starts
 * the detail list empty.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella prospetticontabili
    /// </summary>
    public class prospetticontabili
    {
        public int Id { get; set; }
        public int IdQualifica { get; set; }
        public int IdRapportoLavoro { get; set; }
        public int IdAziendeAttivita { get; set; }
        public int? IdCentroCosto { get; set; }
        public int Anno { get; set; }
        /// <summary>
        /// Mese is a byte, so it holds 0 to 255; nothing here limits it to 1 through 12, and a new
        /// row reads 0.
        /// </summary>
        public byte Mese { get; set; }
        public string TipoElaborazione { get; set; }
        public virtual qualifiche qualifiche { get; set; }
        public virtual rapportilavoro rapportilavoro { get; set; }
        public virtual List<prospetticontabilidettaglio>? prospetticontabilidettaglio { get; set; }
        public virtual aziendeattivita aziendeattivita { get; set; }
        public virtual centricosto centricosto { get; set; }

        public prospetticontabili()
        {
            this.prospetticontabilidettaglio = new List<prospetticontabilidettaglio>();
        }
    }
}
