/*
 * Entity Framework row for a profilini record scoped to an Esercizio, with profiliniprospetti and
 * ceebilancio lists that the constructor starts empty.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella profilini
    /// </summary>
    public class profilini
    {
        public int Id { get; set; }
        public int Esercizio { get; set; }
        /// <summary>
        /// Codice, Descrizione and TipoBilancioCEE are declared as nullable strings, so readers
        /// should expect null here.
        /// </summary>
        public string? Codice { get; set; }
        public string? Descrizione { get; set; }
        public string? TipoBilancioCEE { get; set; }
        public virtual List<profiliniprospetti>? profiliniprospetti { get; set; }
        public virtual List<ceebilancio>? ceebilancio { get; set; }

        public profilini()
        {
            this.profiliniprospetti = new List<profiliniprospetti>();
            this.ceebilancio = new List<ceebilancio>();
        }
    }
}
