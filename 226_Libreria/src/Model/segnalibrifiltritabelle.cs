/*
 * Entity Framework child row naming one table for a segnalibrifiltri parent, reached through the
 * required IdSegnalibriFiltri key and its navigation.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella segnalibrifiltritabelle
    /// </summary>
    public class segnalibrifiltritabelle
    {
        public int Id { get; set; }
        public int IdSegnalibriFiltri { get; set; }
        public string NomeTabella { get; set; }
        public virtual segnalibrifiltri segnalibrifiltri { get; set; }
    }
}
