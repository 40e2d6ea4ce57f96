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
        public string CodiceEvento { get; set; }
        public int? NumeroOreEvento { get; set; }
        public string IdentEventoCigTipo { get; set; }
        public string IdentEventoCigNumero { get; set; }
        public string InfoAggEvento { get; set; }
        public virtual uniemensgiorno uniemensgiorno { get; set; }
    }
}
