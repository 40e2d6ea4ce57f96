/*
 * Records a quantity of one articoli record under a movimentimagazzinoarticoli row. A second,
 * optional articoli reference sits beside it.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella movimentimagazzinodistinta
    /// </summary>
    public class movimentimagazzinodistinta
    {
        public int Id { get; set; }
        public int IdMovimentiMagazzinoArticoli { get; set; }
        public int IdArticolo { get; set; }
        public int? IdArticoloSostitutivo { get; set; }
        public decimal? Quantita { get; set; }
        public virtual movimentimagazzinoarticoli movimentimagazzinoarticoli { get; set; }
        public virtual articoli articoli { get; set; }
        /// <summary>
        /// This is a second navigation of type articoli, next to articoli. IdArticoloSostitutivo is
        /// int?, so this reference may be absent while IdArticolo is always set.
        /// </summary>
        public virtual articoli articoli_IdArticoloSostitutivo { get; set; }
    }
}
