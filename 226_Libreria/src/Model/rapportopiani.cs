/*
 * Records the state of one resource on one date. It keeps the previous state, arrival and
 * departure times, the next arrival date, and optional booking and preparation links.
 */
using System;

namespace Libreria.Model
{
    public class rapportopiani
    {
        public int Id { get; set; }
        public System.DateTime Data { get; set; }
        public int IdRisorsa { get; set; }
        public string Stato { get; set; }
        public Nullable<bool> CambioLenzuola { get; set; }
        public Nullable<int> IdPreparazioneCamera { get; set; }
        public string Note { get; set; }
        public Nullable<int> IdPrenotazioneRisorse { get; set; }
        public string StatoPrecedente { get; set; }
        public string Movimentazione { get; set; }
        public Nullable<int> IdPreparazionePrecedente { get; set; }
        /// <summary>
        /// OraPartenza and OraArrivo are nullable TimeSpan values, and the class does not limit
        /// them to a single day.
        /// </summary>
        public Nullable<TimeSpan> OraPartenza { get; set; }
        public Nullable<TimeSpan> OraArrivo { get; set; }
        public Nullable<int> IdPreparazioneMovimentazione { get; set; }
        public Nullable<System.DateTime> DataProssimoArrivo { get; set; }
        public Nullable<bool> swGruppoEffettivo { get; set; }
        public virtual risorse risorse { get; set; }
        /// <summary>
        /// Three annotazioni references are kept apart by suffixes matching IdPreparazioneCamera,
        /// IdPreparazionePrecedente and IdPreparazioneMovimentazione.
        /// </summary>
        public virtual annotazioni annotazioni_IdPreparazioneCamera { get; set; }
        public virtual prenotazionirisorse prenotazionirisorse { get; set; }
        public virtual annotazioni annotazioni_IdPreparazionePrecedente { get; set; }
        public virtual annotazioni annotazioni_IdPreparazioneMovimentazione { get; set; }
    }
}
