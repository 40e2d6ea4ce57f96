/*
 * Holds one categoriaprovvigioni row, a Codice and Descrizione pair, with collections of
 * agentiprovvigioni and articoli rows. The constructor starts both collections empty, so related
 * rows can be added to a new instance without a null check.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella categoriaprovvigioni
    /// </summary>
    public class categoriaprovvigioni
    {
        public int Id { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public virtual List<agentiprovvigioni>? agentiprovvigioni { get; set; }
        public virtual List<articoli>? articoli { get; set; }

        public categoriaprovvigioni()
        {
            this.agentiprovvigioni = new List<agentiprovvigioni>();
            this.articoli = new List<articoli>();
        }
    }
}
