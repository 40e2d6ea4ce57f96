/*
 * Entity Framework entity for the interfacciamenti table, recording a byte Tipo, an optional Data
 * and a requestjson string against a required risorse row, an optional second risorse row and an
 * optional prenotazioni row.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella interfacciamenti
    /// </summary>
    public class interfacciamenti
    {
        public int Id { get; set; }
        public int? IdPrenotazione { get; set; }
        public int IdRisorsa { get; set; }
        public int? IdAltraRisorsa { get; set; }
        public byte Tipo { get; set; }
        public DateTime? Data { get; set; }
        public string requestjson { get; set; }
        public virtual prenotazioni prenotazioni { get; set; }
        public virtual risorse risorse { get; set; }
        /// <summary>
        /// This second navigation to risorse is told apart from risorse above by its
        /// _IdAltraRisorsa suffix.
        /// </summary>
        public virtual risorse risorse_IdAltraRisorsa { get; set; }
    }
}
