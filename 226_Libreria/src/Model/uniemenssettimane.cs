using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella uniemenssettimane
    /// </summary>
    public class uniemenssettimane
    {
        public int Id { get; set; }
        public int? IdUniemensmeseprec { get; set; }
        public int IdUniemensdipendenti { get; set; }
        public byte Settimana { get; set; }
        public string CodiceEvento { get; set; }
        public short? DifferenzeAccredito { get; set; }
        public virtual uniemensmeseprec uniemensmeseprec { get; set; }
        public virtual uniemensdipendenti uniemensdipendenti { get; set; }
    }
}
