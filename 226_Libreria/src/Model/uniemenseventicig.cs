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
        public string IdentEventoCIG { get; set; }
        public bool? swPresensaDid { get; set; }
        public string QualProfDid { get; set; }
        public string IBAN { get; set; }
        public string CodSindacale { get; set; }
        public bool? swDetrazLavDip { get; set; }
        public virtual uniemensdipendenti uniemensdipendenti { get; set; }
    }
}
