/*
 * Holds three nullable amounts for an optional prenotazioni. A null amount means no value rather
 * than zero, and lifted arithmetic on it yields null.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella prenotazionipagamentionline
    /// </summary>
    public class prenotazionipagamentionline
    {
        public int Id { get; set; }
        public int? IdPrenotazione { get; set; }
        public decimal? ImportoTransazione { get; set; }
        public decimal? ImportoPrenotazione { get; set; }
        public decimal? ImportoNoShow { get; set; }
        public virtual prenotazioni prenotazioni { get; set; }
    }
}
