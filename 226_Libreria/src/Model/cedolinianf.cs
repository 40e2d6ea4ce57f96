/*
 * Holds one cedolinianf row with optional int? keys to cedolini and rapportilavoroanf, so either
 * link may be missing. Mese and Giorni are non-nullable ints with no range check here, so a new
 * instance starts with 0 in both.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella cedolinianf
    /// </summary>
    public class cedolinianf
    {
        public int Id { get; set; }
        public int? IdCedolini { get; set; }
        public int? IdRapportilavoroanf { get; set; }
        public decimal? Importo { get; set; }
        public decimal? ImportoDL79 { get; set; }
        public string Tipo { get; set; }
        public int Mese { get; set; }
        public int Giorni { get; set; }
        public virtual cedolini cedolini { get; set; }
        public virtual rapportilavoroanf rapportilavoroanf { get; set; }
    }
}
