using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella prospettiniesercizio
    /// </summary>
    public class prospettiniesercizio
    {
        public int Id { get; set; }
        public int? IdProspetto { get; set; }
        public virtual prospettini prospettini { get; set; }
    }
}
