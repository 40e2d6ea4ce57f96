using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella uniemensgiornodettaglio
    /// </summary>
    public class uniemensgiornodettaglio
    {
        public int Id { get; set; }
        public int IdUniemensGiorno { get; set; }
        public virtual uniemensgiorno uniemensgiorno { get; set; }
    }
}
