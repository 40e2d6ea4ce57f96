/*
 * One rapportilavoroanf row attached to a rapportilavoro through the required IdRapportoLavoro. It
 * names an anagrafica and an optional aziendeenti, and holds two nullable amounts, a MeseInizio to
 * MeseFine span and a nullable switch. Its cedolinianf list starts empty from the constructor.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella rapportilavoroanf
    /// </summary>
    public class rapportilavoroanf
    {
        public int Id { get; set; }
        public int IdRapportoLavoro { get; set; }
        public int? IdAziendaEnte { get; set; }
        public int IdAnagrafica { get; set; }
        public decimal? Importo { get; set; }
        public decimal? ImportoDL79 { get; set; }
        /// <summary>
        /// MeseInizio and MeseFine are required ints, so a row never assigned them stores 0 for
        /// both.
        /// </summary>
        public int MeseInizio { get; set; }
        public int MeseFine { get; set; }
        public bool? swAnfAlRichiedente { get; set; }
        public virtual rapportilavoro rapportilavoro { get; set; }
        public virtual aziendeenti aziendeenti { get; set; }
        public virtual anagrafica anagrafica { get; set; }
        public virtual List<cedolinianf>? cedolinianf { get; set; }

        public rapportilavoroanf()
        {
            this.cedolinianf = new List<cedolinianf>();
        }
    }
}
