/*
 * Records a Valore tied to a required cassa row and an optional prenotazioni. IdCassa is a plain
 * int; IdPrenotazioni is int?.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella prenotazionipenali
    /// </summary>
    public class prenotazionipenali
    {
        public int Id { get; set; }
        public int IdCassa { get; set; }
        public int? IdPrenotazioni { get; set; }
        public decimal? Valore { get; set; }
        public virtual cassa cassa { get; set; }
        public virtual prenotazioni prenotazioni { get; set; }
    }
}
