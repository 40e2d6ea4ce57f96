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
        public string AnnoMese { get; set; }
        public string Matricola { get; set; }
        public int? Imponibile { get; set; }
        public string Qualifica1 { get; set; }
        public string Qualifica2 { get; set; }
        public string Qualifica3 { get; set; }
        public string TipoContribuzione { get; set; }
        public string TipoLavoratore { get; set; }
        public string Causale { get; set; }
        public virtual uniemensdipendenti uniemensdipendenti { get; set; }
    }
}
