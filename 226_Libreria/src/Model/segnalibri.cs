using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella segnalibri
    /// </summary>
    public class segnalibri
    {
        public int Id { get; set; }
    }
}
