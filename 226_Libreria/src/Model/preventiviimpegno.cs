/*
 * Describes a line under an optional preventivistorico, with optional ids for a listino, a
 * tipologia, a servizio and a risorsa. It also carries a value, a type string, dates, four guest
 * counts and a required Quantita.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella preventiviimpegno
    /// </summary>
    public class preventiviimpegno
    {
        public int Id { get; set; }
        public int? IdPreventiviStorico { get; set; }
        public int? IdListino { get; set; }
        public int? IdTipologia { get; set; }
        public int? IdServizio { get; set; }
        public int? IdRisorsa { get; set; }
        public decimal? Valore { get; set; }
        public string Tipo { get; set; }
        public DateTime? DataInizio { get; set; }
        public DateTime? DataFine { get; set; }
        /// <summary>
        /// Adulti, Infanti, Bambini and Ragazzi are int? and may be null. Quantita is a plain int
        /// and is 0 on a new instance.
        /// </summary>
        public int? Adulti { get; set; }
        public int? Infanti { get; set; }
        public int? Bambini { get; set; }
        public int? Ragazzi { get; set; }
        public int Quantita { get; set; }
        public virtual preventivistorico preventivistorico { get; set; }
        public virtual ctrhotel ctrhotel { get; set; }
        public virtual tipologierisorse tipologierisorse { get; set; }
        public virtual articoli articoli { get; set; }
        public virtual risorse risorse { get; set; }
    }
}
