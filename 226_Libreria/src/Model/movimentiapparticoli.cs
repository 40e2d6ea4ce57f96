/*
 * Entity Framework entity for the movimentiapparticoli table, a line under both a movimentiapp row
 * and a movimentimagazzino row. It holds a required articoli link, Quantita, PrezzoUnitario, three
 * numbered Sconto fields and a ScontoImporto, plus an optional partitescadenze link and a list of
 * movimentiapplotti.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella movimentiapparticoli
    /// </summary>
    public class movimentiapparticoli
    {
        public int Id { get; set; }
        /// <summary>
        /// IdMovimentiMagazzino and IdMovimentiApp are both required, and each parent lists this
        /// class in its own movimentiapparticoli collection.
        /// </summary>
        public int IdMovimentiMagazzino { get; set; }
        public int IdMovimentiApp { get; set; }
        public int IdArticolo { get; set; }
        public int? IdPartitaScadenza { get; set; }
        public decimal? Quantita { get; set; }
        public decimal? PrezzoUnitario { get; set; }
        public decimal? Sconto01 { get; set; }
        public decimal? Sconto02 { get; set; }
        public decimal? Sconto03 { get; set; }
        public decimal? ScontoImporto { get; set; }
        public virtual movimentimagazzino movimentimagazzino { get; set; }
        public virtual List<movimentiapplotti>? movimentiapplotti { get; set; }
        public virtual movimentiapp movimentiapp { get; set; }
        public virtual articoli articoli { get; set; }
        public virtual partitescadenze partitescadenze { get; set; }

        /// <summary>
        /// The movimentiapplotti list starts empty on a new instance.
        /// </summary>
        public movimentiapparticoli()
        {
            this.movimentiapplotti = new List<movimentiapplotti>();
        }
    }
}
