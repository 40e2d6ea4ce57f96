using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella uniemenseventicig
    /// </summary>
    public class uniemenseventicig
    {
        public int Id { get; set; }
        public int IdUniemensdipendenti { get; set; }
        public decimal? ImpAnf { get; set; }
        public decimal? TrattPens { get; set; }
        public virtual uniemensdipendenti uniemensdipendenti { get; set; }
    }
}
