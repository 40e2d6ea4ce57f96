/*
 * EF entity for table articoliannotazioni that pairs an annotazioni row with an articoli row. Both
 * IdAnnotazioni and IdArticoli are nullable, so either side may be missing.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella articoliannotazioni
    /// </summary>
    public class articoliannotazioni
    {
        public int Id { get; set; }
        public int? IdAnnotazioni { get; set; }
        public int? IdArticoli { get; set; }
        public virtual annotazioni annotazioni { get; set; }
        public virtual articoli articoli { get; set; }
    }
}
