using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella uniemensgiorno
    /// </summary>
    public class uniemensgiorno
    {
        public int Id { get; set; }
        public int IdUniemensdipendenti { get; set; }
        public int? IdUniemensmeseprec { get; set; }
        public short Giorno { get; set; }
        public string TipoCopertura { get; set; }
        public bool Lavorato { get; set; }
        public short? NumeroOreCig { get; set; }
        public bool swIntegrazioneDitta { get; set; }
        public virtual uniemensdipendenti uniemensdipendenti { get; set; }
        public virtual uniemensmeseprec uniemensmeseprec { get; set; }
        public virtual List<uniemensgiornodettaglio>? uniemensgiornodettaglio { get; set; }

        public uniemensgiorno()
        {
            this.uniemensgiornodettaglio = new List<uniemensgiornodettaglio>();
        }
    }
}
