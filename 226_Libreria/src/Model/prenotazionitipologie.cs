/*
 * Counts units of a tipologierisorse requested for a prenotazionidettaglio. The tipologia id and
 * the preparation id are optional.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella prenotazionitipologie
    /// </summary>
    public class prenotazionitipologie
    {
        public int Id { get; set; }
        public int? IdPreparazioneCamera { get; set; }
        public int IdPrenotazioniDettaglio { get; set; }
        public int? IdTipologieRisorse { get; set; }
        /// <summary>
        /// Quantita is a required int and is 0 on a new instance. NumeroOspiti is int?, so the
        /// guest count can be left unset.
        /// </summary>
        public int Quantita { get; set; }
        public int? NumeroOspiti { get; set; }
        public virtual annotazioni annotazioni { get; set; }
        public virtual prenotazionidettaglio prenotazionidettaglio { get; set; }
        public virtual tipologierisorse tipologierisorse { get; set; }
    }
}
