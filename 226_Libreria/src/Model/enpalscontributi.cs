/*
 * Entity with three numbered pairs of decimal contributions, each pair holding one Azienda and one
 * Dipendente value. They are stored with an int Anno and a string Qualifica.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella enpalscontributi
    /// </summary>
    public class enpalscontributi
    {
        public int Id { get; set; }
        /// <summary>
        /// Every contribution is a non-nullable decimal, so an unset value reads as 0, not null.
        /// </summary>
        public decimal ContributoAzienda1 { get; set; }
        public decimal ContributoDipendente1 { get; set; }
        public decimal ContributoAzienda2 { get; set; }
        public decimal ContributoDipendente2 { get; set; }
        public decimal ContributoAzienda3 { get; set; }
        public decimal ContributoDipendente3 { get; set; }
        public int Anno { get; set; }
        public string Qualifica { get; set; }
    }
}
