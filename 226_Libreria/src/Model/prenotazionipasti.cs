/*
 * Carries only its own key and the required id of its prenotazionidettaglio. The id is a plain
 * int, so it is 0 until assigned.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella prenotazionipasti
    /// </summary>
    public class prenotazionipasti
    {
        public int Id { get; set; }
        public int IdPrenotazioniDettaglio { get; set; }
        public virtual prenotazionidettaglio prenotazionidettaglio { get; set; }
    }
}
