/*
 * Entity Framework entity linking a resource and a characteristic through two required integer
 * keys and two virtual navigation references.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella risorsecaratteristiche
    /// </summary>
    public class risorsecaratteristiche
    {
        public int Id { get; set; }
        public int IdCaratteristicaRisorsa { get; set; }
        public int IdRisorsa { get; set; }
        /// <summary>
        /// Virtual, so Entity Framework proxies can load it lazily when that is enabled; otherwise
        /// it stays null until included or assigned.
        /// </summary>
        public virtual caratteristicherisorse caratteristicherisorse { get; set; }
        public virtual risorse risorse { get; set; }
    }
}
