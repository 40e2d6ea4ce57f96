/*
 * EF entity for table articoliricambiconsumabili that holds three required articoli keys, each
 * with its own articoli navigation.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella articoliricambiconsumabili
    /// </summary>
    public class articoliricambiconsumabili
    {
        public int Id { get; set; }
        public int IdArticolo { get; set; }
        public int IdArticoloVendibile { get; set; }
        public int IdArticoloNonVendibile { get; set; }
        public virtual articoli articoli { get; set; }
        /// <summary>
        /// Each suffix names the key its navigation sits beside. Nothing in this class stops two of
        /// the three keys from naming the same articoli.
        /// </summary>
        public virtual articoli articoli_IdArticoloVendibile { get; set; }
        public virtual articoli articoli_IdArticoloNonVendibile { get; set; }
    }
}
