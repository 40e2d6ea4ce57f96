/*
 * Entity Framework row for a produttori record with a short key, codes, an optional
 * FornitoreAbituale number and a clifor navigation, plus scontimagazzino, agentiprovvigioni and
 * articoli lists that the constructor starts empty.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella produttori
    /// </summary>
    public class produttori
    {
        /// <summary>
        /// Int16 key, so positive Ids stop at 32767, and any foreign key pointing here has to use a
        /// compatible short column.
        /// </summary>
        public Int16 Id { get; set; }
        public int? FornitoreAbituale { get; set; }
        public string Descrizione { get; set; }
        public string Codice { get; set; }
        /// <summary>
        /// byte?, so the value is either null or between 0 and 255.
        /// </summary>
        public byte? PrefissoBarCodeTaglieColori { get; set; }
        public string Sigla { get; set; }
        public virtual clifor clifor { get; set; }
        public virtual List<scontimagazzino>? scontimagazzino { get; set; }
        public virtual List<agentiprovvigioni>? agentiprovvigioni { get; set; }
        public virtual List<articoli>? articoli { get; set; }

        public produttori()
        {
            this.scontimagazzino = new List<scontimagazzino>();
            this.agentiprovvigioni = new List<agentiprovvigioni>();
            this.articoli = new List<articoli>();
        }
    }
}
