/*
 * Entity Framework entity with no navigation properties: IdSelezioniAnagrafiche, an optional
 * IdAnagrafica and a swTutte flag are stored as plain values.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella selezionianagrafiche
    /// </summary>
    public class selezionianagrafiche
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
        public int IdSelezioniAnagrafiche { get; set; }
        /// <summary>
        /// Null here is distinct from 0; code reading it needs HasValue or ?? first.
        /// </summary>
        public int? IdAnagrafica { get; set; }
        public bool? swTutte { get; set; }
    }
}
