using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella incentiviinps
    /// </summary>
    public class incentiviinps
    {
        public string Codice { get; set; }
        public bool? swAzzeramentoDSUD { get; set; }
        public decimal? SogliaMese { get; set; }
        public decimal? SogliaGG { get; set; }
        public decimal? PercentualeCtrDatore { get; set; }
        public decimal? PercentualeCtrDatoreTD { get; set; }
        public decimal? PercentualeImponibilprineVane { get; set; }
    }
}
