/*
 * Assigns a risorse and a puntiaddebito to a prenotazionidettaglio over optional dates and times.
 * It carries prices, guest counts and notes. The constructor creates its four child collections
 * empty, so children can be added without null checks.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella prenotazionirisorse
    /// </summary>
    public class prenotazionirisorse
    {
        public int Id { get; set; }
        public int? IdPreparazioneCamera { get; set; }
        public int IdPrenotazioniDettaglio { get; set; }
        public int IdRisorsa { get; set; }
        public int IdPuntiAddebito { get; set; }
        /// <summary>
        /// The quantity and both prices are nullable. Any total built from them needs a fallback
        /// such as GetValueOrDefault(), or the result becomes null.
        /// </summary>
        public decimal? QuantitaRisorsa { get; set; }
        public decimal? PrezzoAdulti { get; set; }
        public decimal? PrezzoBambini { get; set; }
        public DateTime? DataInizio { get; set; }
        public DateTime? DataFine { get; set; }
        public bool? swNuovoArrivo { get; set; }
        /// <summary>
        /// NumeroOspiti is a plain int and always has a value, while NumeroAdulti and NumeroBambini
        /// are int?. This class does not tie the three together.
        /// </summary>
        public int NumeroOspiti { get; set; }
        public TimeSpan? OraInizio { get; set; }
        public TimeSpan? OraFine { get; set; }
        public int? NumeroAdulti { get; set; }
        public int? NumeroBambini { get; set; }
        public string Pasto { get; set; }
        public string NoteGovernante { get; set; }
        public int? facileid { get; set; }
        public virtual annotazioni annotazioni { get; set; }
        public virtual List<prenotazioniattivita>? prenotazioniattivita { get; set; }
        public virtual prenotazionidettaglio prenotazionidettaglio { get; set; }
        public virtual risorse risorse { get; set; }
        public virtual puntiaddebito puntiaddebito { get; set; }
        public virtual List<prenotazionicomponentirisorse>? prenotazionicomponentirisorse { get; set; }
        public virtual List<rapportopiani>? rapportopiani { get; set; }
        public virtual List<housekeeping>? housekeeping { get; set; }

        public prenotazionirisorse()
        {
            this.prenotazioniattivita = new List<prenotazioniattivita>();
            this.prenotazionicomponentirisorse = new List<prenotazionicomponentirisorse>();
            this.rapportopiani = new List<rapportopiani>();
            this.housekeeping = new List<housekeeping>();
        }
    }
}
