/*
 * Entity Framework entity for the movimentiapplotti table, a nullable Quantita under an optional
 * movimentiapparticoli row, which lists these rows in movimentiapplotti.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella movimentiapplotti
    /// </summary>
    public class movimentiapplotti
    {
        public int Id { get; set; }
        public int? IdMovimentiappArticolo { get; set; }
        public decimal? Quantita { get; set; }
        public virtual movimentiapparticoli movimentiapparticoli { get; set; }
    }
}
