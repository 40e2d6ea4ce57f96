/*
 * Applies a Valore from an optional scontisupplementi to a prenotazionidettaglio, starting at
 * DataInizio. The dettaglio id and DataInizio are required.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella prenotazionisconti
    /// </summary>
    public class prenotazionisconti
    {
        public int Id { get; set; }
        public int IdPrenotazioniDettaglio { get; set; }
        public int? IdScontiSupplementi { get; set; }
        public decimal? Valore { get; set; }
        public DateTime DataInizio { get; set; }
        public virtual prenotazionidettaglio prenotazionidettaglio { get; set; }
        public virtual scontisupplementi scontisupplementi { get; set; }
    }
}
