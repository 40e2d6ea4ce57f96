/*
 * Stores a Documento string for a prenotazionicomponenti. The id is int?, so the owner may be
 * absent.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella prenotazionidocumenti
    /// </summary>
    public class prenotazionidocumenti
    {
        public int Id { get; set; }
        public int? IdPrenotazioniComponenti { get; set; }
        public string Documento { get; set; }
        public virtual prenotazionicomponenti prenotazionicomponenti { get; set; }
    }
}
