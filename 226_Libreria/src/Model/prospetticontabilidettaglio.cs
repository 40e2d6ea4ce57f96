/*
 * Entity Framework row for one line of a prospetticontabili header, placed by Sezione,
 * SottoSezione and Rigo and holding two optional values with a description.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella prospetticontabilidettaglio
    /// </summary>
    public class prospetticontabilidettaglio
    {
        public int Id { get; set; }
        public int IdProspettiContabili { get; set; }
        public decimal? Valore1 { get; set; }
        public decimal? Valore2 { get; set; }
        public string Sezione { get; set; }
        public byte? SottoSezione { get; set; }
        /// <summary>
        /// Rigo is a required short that reads 0 until set, while SottoSezione is a byte? that may
        /// be null.
        /// </summary>
        public short Rigo { get; set; }
        public string Descrizione { get; set; }
        public virtual prospetticontabili prospetticontabili { get; set; }
    }
}
