/*
 * EF entity for table articolidistintabase that relates two required articoli rows, IdArticolo and
 * IdArticoloFiglio. It adds an optional Quantita and an optional unitamisure.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella articolidistintabase
    /// </summary>
    public class articolidistintabase
    {
        public int Id { get; set; }
        public int IdArticolo { get; set; }
        public int IdArticoloFiglio { get; set; }
        public int? IdUnitaMisura { get; set; }
        public decimal? Quantita { get; set; }
        public virtual articoli articoli { get; set; }
        /// <summary>
        /// The suffix matches IdArticoloFiglio, which tells this articoli navigation apart from the
        /// one above it that has the same type.
        /// </summary>
        public virtual articoli articoli_IdArticoloFiglio { get; set; }
        public virtual unitamisure unitamisure { get; set; }
    }
}
