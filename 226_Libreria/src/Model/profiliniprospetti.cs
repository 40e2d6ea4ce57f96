/*
 * Entity Framework row joining a profilini record to a prospetto by IdProspetto, with a required
 * flag and three optional text blocks.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella profiliniprospetti
    /// </summary>
    public class profiliniprospetti
    {
        public int Id { get; set; }
        /// <summary>
        /// Nullable link to profilini; IdProspetto is a required int with no navigation property in
        /// this class.
        /// </summary>
        public int? IdProfiloNi { get; set; }
        public int IdProspetto { get; set; }
        public bool swRichiesto { get; set; }
        public string? Introduzione { get; set; }
        public string? Commento { get; set; }
        public string? Conformita { get; set; }
        public virtual profilini profilini { get; set; }
    }
}
