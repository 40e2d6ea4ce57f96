/*
 * Adds one detail line to a testalistinoparcella header: a nullable Prezzo paired with a required
 * FinoA integer, under a nullable IdTestata.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella dettagliolistinoparcella
    /// </summary>
    public class dettagliolistinoparcella
    {
        public int Id { get; set; }
        public int? IdTestata { get; set; }
        public decimal? Prezzo { get; set; }
        public int FinoA { get; set; }
        public virtual testalistinoparcella testalistinoparcella { get; set; }
    }
}
