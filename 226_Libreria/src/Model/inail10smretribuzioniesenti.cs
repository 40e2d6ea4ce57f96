/*
 * Entity Framework entity for the inail10smretribuzioniesenti table: a key Id plus a required
 * IdInail10sm beside its inail10sm navigation.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella inail10smretribuzioniesenti
    /// </summary>
    public class inail10smretribuzioniesenti
    {
        public int Id { get; set; }
        public int IdInail10sm { get; set; }
        public virtual inail10sm inail10sm { get; set; }
    }
}
