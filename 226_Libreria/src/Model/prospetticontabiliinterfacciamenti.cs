/*
 * Entity Framework row holding only its own Id and an IdAzienda, with no navigation properties.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella prospetticontabiliinterfacciamenti
    /// </summary>
    public class prospetticontabiliinterfacciamenti
    {
        public int Id { get; set; }
        public int IdAzienda { get; set; }
    }
}
