/*
 * Holds one cedolinicorpo row. It carries non-nullable IdCedolini and IdVoce (Int32 is int) with
 * references to cedolini and vocipaga. It also has decimal values, preavviso dates and week
 * counts, an Ordine position and a Descrizione.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella cedolinicorpo
    /// </summary>
    public class cedolinicorpo
    {
        public int Id { get; set; }
        public int IdCedolini { get; set; }
        public Int32 IdVoce { get; set; }
        public decimal? DatoBase { get; set; }
        public decimal? Moltiplicatore { get; set; }
        /// <summary>
        /// Stored, not computed: the class never multiplies DatoBase by Moltiplicatore, so Prodotto
        /// holds whatever value was saved.
        /// </summary>
        public decimal? Prodotto { get; set; }
        public decimal? ResiduoRateo { get; set; }
        public DateTime? PreavvisoDal { get; set; }
        public DateTime? PreavvisoAl { get; set; }
        public int? PreavvisoSettimane { get; set; }
        public int? PreavvisoSettimaneUtili { get; set; }
        public int? Ordine { get; set; }
        public string Descrizione { get; set; }
        public virtual cedolini cedolini { get; set; }
        public virtual vocipaga vocipaga { get; set; }
    }
}
