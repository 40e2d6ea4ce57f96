/*
 * EF entity for table articolimanutenzioni that ties a required articoli row to a required clifor
 * row. It also carries optional IdTipoIntervento and IdTecnicoFirma values beside its
 * tabellaparametri and tecnici navigations. Its articoliscadenze collection holds rows that carry
 * the matching articolimanutenzioni navigation.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella articolimanutenzioni
    /// </summary>
    public class articolimanutenzioni
    {
        public int Id { get; set; }
        public int? IdTipoIntervento { get; set; }
        public int IdClifor { get; set; }
        public int IdArticolo { get; set; }
        public int? IdTecnicoFirma { get; set; }
        public virtual tabellaparametri tabellaparametri { get; set; }
        public virtual clifor clifor { get; set; }
        public virtual articoli articoli { get; set; }
        public virtual tecnici tecnici { get; set; }
        public virtual List<articoliscadenze>? articoliscadenze { get; set; }

        /// <summary>
        /// Starts articoliscadenze empty rather than null, so code can add rows to a new instance
        /// directly.
        /// </summary>
        public articolimanutenzioni()
        {
            this.articoliscadenze = new List<articoliscadenze>();
        }
    }
}
