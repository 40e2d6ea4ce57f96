/*
 * Entity with only a string Codice and a nullable decimal Percentuale; it has no Id property and
 * no navigations.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella esenzionitassasoggiorno
    /// </summary>
    public class esenzionitassasoggiorno
    {
        public string Codice { get; set; }
        public decimal? Percentuale { get; set; }
    }
}
