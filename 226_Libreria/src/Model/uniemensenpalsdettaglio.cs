using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella uniemensenpalsdettaglio
    /// </summary>
    public class uniemensenpalsdettaglio
    {
        public int Id { get; set; }
        public int IdTestata { get; set; }
        public decimal? ImportoRetribuzione { get; set; }
        public decimal? ImportoAgevolato { get; set; }
        public decimal? ContributoNormale { get; set; }
        public decimal? ContributoAggiuntivo { get; set; }
        public decimal? ContributoSolidarieta { get; set; }
        public decimal? TrattenutaPensione { get; set; }
        public string CodiceRetribuzione { get; set; }
        public string CodiceAgevolazione { get; set; }
        public string CodiceQualifica { get; set; }
        public string CodiceAliquota { get; set; }
        public DateTime? PeriodoDal { get; set; }
        public DateTime? PeriodoAl { get; set; }
        public string TipoRapporto { get; set; }
        public short? NumeroGiorniLavorati { get; set; }
        public virtual uniemensenpals uniemensenpals { get; set; }
    }
}
