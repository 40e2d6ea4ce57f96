/*
 * Links a prenotazioni to a utentiapp. Both ids are int?, so either end of the link may be absent.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella prenotazioniutenti
    /// </summary>
    public class prenotazioniutenti
    {
        public int Id { get; set; }
        public int? IdPrenotazione { get; set; }
        public int? IdUtenteApp { get; set; }
        public virtual prenotazioni prenotazioni { get; set; }
        public virtual utentiapp utentiapp { get; set; }
    }
}
