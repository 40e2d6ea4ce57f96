/*
 * Defines a code with a description, a type byte and flags. It holds six collections of rows
 * linked to it, and the constructor creates all six empty.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella presenzecodici
    /// </summary>
    public class presenzecodici
    {
        public int Id { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        /// <summary>
        /// Tipo is a non-null byte in 0–255. swInputOre is the one plain bool here; the other flags
        /// are bool? and can be null.
        /// </summary>
        public byte Tipo { get; set; }
        public bool swInputOre { get; set; }
        public bool? swStampaLibroUnico { get; set; }
        public bool? swEsclusioneGGRetribuiti { get; set; }
        public bool? swEsclusioneGGFiscali { get; set; }
        public string TipoEventoCollegato { get; set; }
        public bool? swGestioneAltroCantiere { get; set; }
        /// <summary>
        /// IdCodiceAggregatore has no navigation property in this class, so it offers only the raw
        /// id.
        /// </summary>
        public int? IdCodiceAggregatore { get; set; }
        /// <summary>
        /// Nullable&lt;System.DateTime&gt; is the same type as the DateTime? used elsewhere.
        /// </summary>
        public Nullable<System.DateTime> DataUltimaModifica { get; set; }
        public virtual List<vocipaga>? vocipaga { get; set; }
        public virtual List<presenze>? presenze { get; set; }
        public virtual List<giustificativiassenze>? giustificativiassenze { get; set; }
        public virtual List<gpcodiciorariodettaglio>? gpcodiciorariodettaglio { get; set; }
        public virtual List<gpdatigiornalieridettaglio>? gpdatigiornalieridettaglio { get; set; }
        public virtual List<presenzecommesse>? presenzecommesse { get; set; }

        public presenzecodici()
        {
            this.vocipaga = new List<vocipaga>();
            this.presenze = new List<presenze>();
            this.giustificativiassenze = new List<giustificativiassenze>();
            this.gpcodiciorariodettaglio = new List<gpcodiciorariodettaglio>();
            this.gpdatigiornalieridettaglio = new List<gpdatigiornalieridettaglio>();
            this.presenzecommesse = new List<presenzecommesse>();
        }
    }
}
