/*
 * EF entity for table aziendeattivitaenti that joins a required aziendeenti row to a required
 * aziendeattivita row. Both of those classes list these rows in their own aziendeattivitaenti
 * collection.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella aziendeattivitaenti
    /// </summary>
    public class aziendeattivitaenti
    {
        public int Id { get; set; }
        public int IdAziendeEnti { get; set; }
        public int IdAttivita { get; set; }
        public virtual aziendeenti aziendeenti { get; set; }
        public virtual aziendeattivita aziendeattivita { get; set; }
    }
}
