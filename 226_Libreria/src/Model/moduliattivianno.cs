/*
 * Entity Framework entity for the moduliattivianno table, with rows under a moduliattivi row that
 * carry an Anno, a required DataScadenza, an optional Quantita and a CheckSum string.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella moduliattivianno
    /// </summary>
    public class moduliattivianno
    {
        public int Id { get; set; }
        public int IdModuliAttivi { get; set; }
        public int Anno { get; set; }
        public DateTime DataScadenza { get; set; }
        public int? Quantita { get; set; }
        public string CheckSum { get; set; }
        public virtual moduliattivi moduliattivi { get; set; }
    }
}
