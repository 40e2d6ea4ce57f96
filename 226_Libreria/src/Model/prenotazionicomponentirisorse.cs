/*
 * Links one prenotazionicomponenti to one prenotazionirisorse. Both ids are int?, so either side
 * of the link may be missing.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella prenotazionicomponentirisorse
    /// </summary>
    public class prenotazionicomponentirisorse
    {
        public int Id { get; set; }
        public int? IdPrenotazioniComponenti { get; set; }
        public int? IdPrenotazioniRisorse { get; set; }
        public virtual prenotazionicomponenti prenotazionicomponenti { get; set; }
        public virtual prenotazionirisorse prenotazionirisorse { get; set; }
    }
}
