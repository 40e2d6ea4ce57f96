using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella uniemensinfoagg
    /// </summary>
    public class uniemensinfoagg
    {
        public int Id { get; set; }
        public int? IdUniemensDipendenti { get; set; }
        public decimal? Importo { get; set; }
        public string AnnoMese { get; set; }
        public string CodiceCausale { get; set; }
        public string Identificativo { get; set; }
        public int? BaseRif { get; set; }
        public virtual uniemensdipendenti uniemensdipendenti { get; set; }
    }
}
