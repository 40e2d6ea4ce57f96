/*
 * Links one reparti to one prenotazioniconti. Both ids are non-nullable ints, so every row carries
 * both.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella prenotazionicontireparti
    /// </summary>
    public class prenotazionicontireparti
    {
        public int Id { get; set; }
        public int IdReparto { get; set; }
        public int IdPrenotazioniConti { get; set; }
        public virtual reparti reparti { get; set; }
        public virtual prenotazioniconti prenotazioniconti { get; set; }
    }
}
