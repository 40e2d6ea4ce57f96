/*
 * Entity with seven optional integer columns and four navigation properties: three point at
 * articoli and one at prenotazionicomponenti. It has no constructor because it owns no
 * collections.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella dgristo
    /// </summary>
    public class dgristo
    {
        public int Id { get; set; }
        public int? CodiceAddebitoCoperto { get; set; }
        public int? CodiceAddebitoServizio { get; set; }
        public int? CodiceAddebito { get; set; }
        public int? IdPrenotazioniComponente { get; set; }
        public int? ContoMargineSuperiore { get; set; }
        public int? ContoMargineSinistro { get; set; }
        public int? ContoMargineDestro { get; set; }
        /// <summary>
        /// These three articoli navigations share one type, so they are told apart only by their
        /// suffixes, which repeat the names of the three CodiceAddebito properties above.
        /// </summary>
        public virtual articoli articoli_CodiceAddebitoCoperto { get; set; }
        public virtual articoli articoli_CodiceAddebitoServizio { get; set; }
        public virtual articoli articoli_CodiceAddebito { get; set; }
        public virtual prenotazionicomponenti prenotazionicomponenti { get; set; }
    }
}
