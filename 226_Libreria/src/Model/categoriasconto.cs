/*
 * Holds one categoriasconto row, a Codice and Descrizione pair, with three collections of related
 * rows, all started empty by the constructor.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella categoriasconto
    /// </summary>
    public class categoriasconto
    {
        public int Id { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public virtual List<scontimagazzino>? scontimagazzino { get; set; }
        /// <summary>
        /// Two collections of the same articoli type, so EF must map each to its own relationship.
        /// One articoli row may appear in either collection or in both.
        /// </summary>
        public virtual List<articoli>? articoli_IdCategoriaScontoVendita { get; set; }
        public virtual List<articoli>? articoli_IdCategoriaScontoAcquisti { get; set; }

        public categoriasconto()
        {
            this.scontimagazzino = new List<scontimagazzino>();
            this.articoli_IdCategoriaScontoVendita = new List<articoli>();
            this.articoli_IdCategoriaScontoAcquisti = new List<articoli>();
        }
    }
}
