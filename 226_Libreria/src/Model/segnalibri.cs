/*
 * Standalone Entity Framework entity with no navigation properties; every field except Id is
 * nullable, so a row may carry only its key.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella segnalibri
    /// </summary>
    public class segnalibri
    {
        public int Id { get; set; }
        public string? Codice { get; set; }
        public string? Descrizione { get; set; }
        public string? NomeCampo { get; set; }
        public string? NomeTabella { get; set; }
        public string? TipoCampo { get; set; }
        /// <summary>
        /// swAnagrafica is three-state; a row built in code starts with null, which differs from
        /// false.
        /// </summary>
        public bool? swAnagrafica { get; set; }
        public string? Modulo { get; set; }
    }
}
