/*
 * Entity Framework row linking a clientiinterno record to articoli, with a licence amount, expiry
 * and billing dates, and assistenza and prodotticanoni lists that the constructor starts empty.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella prodottiinterno
    /// </summary>
    public class prodottiinterno
    {
        public int Id { get; set; }
        /// <summary>
        /// Non-nullable, so every row carries a clientiinterno number, which is 0 until assigned.
        /// </summary>
        public int IdClientiInterno { get; set; }
        /// <summary>
        /// There are two distinct articoli navigations, so one record can point at two different
        /// articoli rows through its two Ids.
        /// </summary>
        public int? IdArticoli { get; set; }
        public int? IdArticoliFatturazione { get; set; }
        public decimal? ImportoLicenza { get; set; }
        public DateTime? DataScadenza { get; set; }
        public string Endpoint { get; set; }
        /// <summary>
        /// Dimostrativo, swScadenzaProvvisoria and swFatturato are bool?, so callers must choose
        /// how to treat null, for example ?? false.
        /// </summary>
        public bool? Dimostrativo { get; set; }
        public DateTime? DataFatturazioneLicenza { get; set; }
        public bool? swScadenzaProvvisoria { get; set; }
        public bool? swFatturato { get; set; }
        public virtual clientiinterno clientiinterno { get; set; }
        public virtual articoli articoli { get; set; }
        public virtual articoli articoli_IdArticoliFatturazione { get; set; }
        public virtual List<assistenza>? assistenza { get; set; }
        public virtual List<prodotticanoni>? prodotticanoni { get; set; }

        public prodottiinterno()
        {
            this.assistenza = new List<assistenza>();
            this.prodotticanoni = new List<prodotticanoni>();
        }
    }
}
