/*
 * Describes one stay with arrival and departure dates, optional times, two flight references and a
 * link to an optional parent prenotazioni. It has eight collections of dependent rows, and the
 * constructor creates all eight empty. That lets calling code and Entity Framework add children
 * straight away.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella prenotazionidettaglio
    /// </summary>
    public class prenotazionidettaglio
    {
        public int Id { get; set; }
        public int? IdVoloArrivo { get; set; }
        public int? IdVoloPartenza { get; set; }
        /// <summary>
        /// IdPrenotazione is int?, so a dettaglio row can exist without a parent prenotazioni.
        /// </summary>
        public int? IdPrenotazione { get; set; }
        public int? IdCtrHotelTipologie { get; set; }
        /// <summary>
        /// DataArrivo and DataPartenza are non-nullable and hold DateTime.MinValue on a new
        /// instance until set. The arrival time of day is kept separately in the nullable
        /// OraArrivo.
        /// </summary>
        public DateTime DataArrivo { get; set; }
        public DateTime DataPartenza { get; set; }
        public string Descrizione { get; set; }
        public TimeSpan? OraArrivo { get; set; }
        public string PastoArrivo { get; set; }
        public TimeSpan? OraColazione { get; set; }
        public virtual List<prenotazionitipologie>? prenotazionitipologie { get; set; }
        /// <summary>
        /// These are two navigations of type tabellaparametri, one for each flight id. Only their
        /// suffixes tell them apart.
        /// </summary>
        public virtual tabellaparametri tabellaparametri_IdVoloArrivo { get; set; }
        public virtual tabellaparametri tabellaparametri_IdVoloPartenza { get; set; }
        public virtual List<cassaacconti>? cassaacconti { get; set; }
        public virtual List<prenotazionicomponenti>? prenotazionicomponenti { get; set; }
        public virtual prenotazioni prenotazioni { get; set; }
        public virtual ctrhoteltipologie ctrhoteltipologie { get; set; }
        public virtual List<prenotazionirisorse>? prenotazionirisorse { get; set; }
        public virtual List<prenotazioniaddebiti>? prenotazioniaddebiti { get; set; }
        public virtual List<prenotazioniconti>? prenotazioniconti { get; set; }
        public virtual List<prenotazionisconti>? prenotazionisconti { get; set; }
        public virtual List<prenotazionipasti>? prenotazionipasti { get; set; }

        public prenotazionidettaglio()
        {
            this.prenotazionitipologie = new List<prenotazionitipologie>();
            this.cassaacconti = new List<cassaacconti>();
            this.prenotazionicomponenti = new List<prenotazionicomponenti>();
            this.prenotazionirisorse = new List<prenotazionirisorse>();
            this.prenotazioniaddebiti = new List<prenotazioniaddebiti>();
            this.prenotazioniconti = new List<prenotazioniconti>();
            this.prenotazionisconti = new List<prenotazionisconti>();
            this.prenotazionipasti = new List<prenotazionipasti>();
        }
    }
}
