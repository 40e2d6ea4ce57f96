/*
 * Entity with three strings: Codice, CodiceComune and CodiceRiduzione. It has no Id property, so
 * the Id naming convention gives it no key.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella esenzionitassasoggiornocodici
    /// </summary>
    public class esenzionitassasoggiornocodici
    {
        public string Codice { get; set; }
        public string CodiceComune { get; set; }
        public string CodiceRiduzione { get; set; }
    }
}
