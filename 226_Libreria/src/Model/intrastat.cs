using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella intrastat
    /// </summary>
    public class intrastat
    {
        public int Id { get; set; }
        public int IdAttivita { get; set; }
        public int? IdPrimaNota { get; set; }
        public decimal? AmmontareOperazione { get; set; }
        public decimal? AmmontareOperazioneValuta { get; set; }
        public decimal? MassaNetta { get; set; }
        public decimal? UnitaSupplementari { get; set; }
        public decimal? ValoreStatistico { get; set; }
        public int Esercizio { get; set; }
        public int Mese { get; set; }
        public string TipoModello { get; set; }
        public int? Progressivo { get; set; }
        public virtual aziendeattivita aziendeattivita { get; set; }
        public virtual primanota primanota { get; set; }
    }
}
