/*
 * Ties a prenotazionidettaglio and a billing anagrafica to a conto number and an Addebito string.
 * It owns a list of prenotazionicontireparti children, which the constructor creates empty.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella prenotazioniconti
    /// </summary>
    public class prenotazioniconti
    {
        public int Id { get; set; }
        public int? IdPrenotazioneDettaglio { get; set; }
        public int? IdAnagraficaFatturazione { get; set; }
        public string Addebito { get; set; }
        /// <summary>
        /// Conto is a byte, so it is never null and lies in 0–255. A new instance has 0.
        /// </summary>
        public byte Conto { get; set; }
        public virtual prenotazionidettaglio prenotazionidettaglio { get; set; }
        public virtual anagrafica anagrafica { get; set; }
        public virtual List<prenotazionicontireparti>? prenotazionicontireparti { get; set; }

        public prenotazioniconti()
        {
            this.prenotazionicontireparti = new List<prenotazionicontireparti>();
        }
    }
}
