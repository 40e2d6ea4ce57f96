using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// Saved column layout of one list, for one user, program and UC.
    /// </summary>
    public class layoutlistview
    {
        public int Id { get; set; }
        public string Utente { get; set; }
        public string Programma { get; set; }
        public string UC { get; set; }
        public string NomeLista { get; set; }
        /// <summary>
        /// Column order is stored as a single string, so this record does not check bridator content.
        /// </summary>
        public string OrdinamentoCampi { get; set; }
    }
 }
