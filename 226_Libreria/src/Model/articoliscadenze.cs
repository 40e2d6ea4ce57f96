/*
 * EF entity for table articoliscadenze that belongs to a required articoli row and optionally to
 * an articolimanutenzioni row. That row lists it in its articoliscadenze collection. The entity
 * also has an optional tabellaparametri entry.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella articoliscadenze
    /// </summary>
    public class articoliscadenze
    {
        public int Id { get; set; }
        public int? IdTipoIntervento { get; set; }
        public int? IdManutenzione { get; set; }
        public int IdArticolo { get; set; }
        public virtual tabellaparametri tabellaparametri { get; set; }
        public virtual articolimanutenzioni articolimanutenzioni { get; set; }
        public virtual articoli articoli { get; set; }
    }
}
