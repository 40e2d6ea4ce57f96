/*
 * Holds one codicidm row identified by a string Codice, with an optional Dal–Al date range, a
 * description, a short IndiceTag and four nullable request flags. It has no navigations and no
 * constructor.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella codicidm
    /// </summary>
    public class codicidm
    {
        public string Codice { get; set; }
        public DateTime? Al { get; set; }
        public DateTime? Dal { get; set; }
        public string Descrizione { get; set; }
        public bool? swInfoAgg { get; set; }
        public short? IndiceTag { get; set; }
        public bool? swFlagRichiesta1 { get; set; }
        public bool? swFlagRichiesta2 { get; set; }
        public bool? swFlagRichiesta3 { get; set; }
        public bool? swFlagRichiesta4 { get; set; }
    }
}
