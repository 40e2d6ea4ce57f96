/*
 * Entity for a record tied to one risorse and one tecnici. It has optional links to two
 * annotazioni rows, a prenotazionirisorse row and a second tecnici, and it owns a list of
 * housekeepingdettaglio that the constructor creates empty.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella housekeeping
    /// </summary>
    public class housekeeping
    {
        public int Id { get; set; }
        /// <summary>
        /// Each int? id here may be null. IdTecnico and IdRisorsa are plain ints that start at 0 on
        /// a new instance.
        /// </summary>
        public int? IdPreparazionePrecedente { get; set; }
        public int? IdMovimentazione { get; set; }
        public int? IdPrenotazioniRisorse { get; set; }
        public int IdTecnico { get; set; }
        public int? IdTecnicoDestinatario { get; set; }
        public int IdRisorsa { get; set; }
        public DateTime Data { get; set; }
        public string Tipo { get; set; }
        public string Stato { get; set; }
        /// <summary>
        /// DataInizio and DataFine are optional, unlike the required Data, and this class enforces
        /// no order between them.
        /// </summary>
        public DateTime? DataInizio { get; set; }
        public DateTime? DataFine { get; set; }
        public int? GiorniFrequenza { get; set; }
        public string Descrizione { get; set; }
        public string PCNote { get; set; }
        public bool? PCswNonRifatta { get; set; }
        /// <summary>
        /// The two annotazioni navigations share one type, as do the two tecnici navigations, and
        /// each is told apart by a suffix that repeats an id property name.
        /// </summary>
        public virtual annotazioni annotazioni_IdPreparazionePrecedente { get; set; }
        public virtual annotazioni annotazioni_IdMovimentazione { get; set; }
        public virtual List<housekeepingdettaglio>? housekeepingdettaglio { get; set; }
        public virtual prenotazionirisorse prenotazionirisorse { get; set; }
        public virtual tecnici tecnici { get; set; }
        public virtual tecnici tecnici_IdTecnicoDestinatario { get; set; }
        public virtual risorse risorse { get; set; }

        public housekeeping()
        {
            this.housekeepingdettaglio = new List<housekeepingdettaglio>();
        }
    }
}
