/*
 * Link row joining one qualifiche to one ritenuteenti through two required int keys, with a
 * navigation to each. The qualifiche side reaches these rows through its qualificheenti list.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella qualificheenti
    /// </summary>
    public class qualificheenti
    {
        public int Id { get; set; }
        public int IdQualifica { get; set; }
        public int IdRitenuta { get; set; }
        public virtual qualifiche qualifiche { get; set; }
        public virtual ritenuteenti ritenuteenti { get; set; }
    }
}
