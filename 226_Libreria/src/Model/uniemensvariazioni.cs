using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella uniemensvariazioni
    /// </summary>
    public class uniemensvariazioni
    {
        public int Id { get; set; }
        public int IdUniemensdipendenti { get; set; }
        public decimal? Contributo { get; set; }
        public virtual uniemensdipendenti uniemensdipendenti { get; set; }
    }
}
