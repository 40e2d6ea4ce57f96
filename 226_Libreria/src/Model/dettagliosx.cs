/*
 * Adds one detail line to a testatasx header, with six nullable decimal columns named Colonna2
 * through Colonna7 and a nullable header key.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella dettagliosx
    /// </summary>
    public class dettagliosx
    {
        public int Id { get; set; }
        public int? IdTestata { get; set; }
        public decimal? Colonna2 { get; set; }
        public decimal? Colonna3 { get; set; }
        public decimal? Colonna4 { get; set; }
        public decimal? Colonna5 { get; set; }
        public decimal? Colonna6 { get; set; }
        public decimal? Colonna7 { get; set; }
        public virtual testatasx testatasx { get; set; }
    }
}
