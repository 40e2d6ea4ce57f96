using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella Agenda - Sistema - Contiene le informazioni dell'agenda
    /// Tabelle correlate: tecnici, clientiinterno, anagrafica, promemoria, notaspese, dafatturare 
    /// </summary>
    public class agenda
    {
        /// <summary>
        /// Progressivo univoco
        /// </summary>
        public int Id { get; set; }
        /// <summary>
        /// Riferimento tecnico-agenti
        /// </summary>
        public int IdTecnico { get; set; }
        /// <summary>
        /// Argomento dell'agenda
        /// </summary>
        public string Oggetto { get; set; }
        /// <summary>
        /// Luogo dove si svolge l'appuntamento
        /// </summary>
        public string Luogo { get; set; }
        /// <summary>
        /// La data di inizio dell'appuntamento
        /// </summary>
        public DateTime DataInizio { get; set; }
        /// <summary>
        /// La data di fine dell'appuntamento
        /// </summary>
        public DateTime DataFine { get; set; }
        /// <summary>
        /// L'ora di inizio dell'appuntamento
        /// </summary>
        public TimeSpan? OraInizio { get; set; }
        /// <summary>
        /// L'ora di fine dell'appuntamento
        /// </summary>
        public TimeSpan? OraFine { get; set; }
        /// <summary>
        /// [SWGIORNOINTERO] Indica se l'appuntamento dura tutto il giorno o meno
        /// </summary>
        public bool? FlagGiornoIntero { get; set; }
        /// <summary>
        /// [TIPOAGENDA] imposta il tipo appuntamento
        /// </summary>
        public string TipoAgenda { get; set; }
        /// <summary>
        /// [SWPROMEMORIA] se attivo viene cercato durante le operazioni di attivazione del programma e viene mandata una e-mail all'operatore coinvolto
        /// </summary>
        public bool? FlagPromemoria { get; set; }
        /// <summary>
        /// [TIPORICORRENZA] Attiva il sistema delle ricorrenze
        /// </summary>
        public string TipoRicorrenza { get; set; }
        /// <summary>
        /// [NUMERORICORRENZE] Imposta il numero di massimo di ripetizioni dell'attività pari a zero
        /// </summary>
        public byte? NumeroRicorrenze { get; set; }
        /// <summary>
        /// [SCADENZARICORRENZE] Inserisce una scadenza per le ricorrenze, siccome i campi di data non possono essere nulli è impostata una data di comodo '01/01/1900'
        /// </summary>
        public DateTime ScadenzaRicorrenze { get; set; }
        /// <summary>
        /// [FREQUENZARICORRENZE] Imposta la frequenza di sistema della ricorrenza
        /// </summary>
        public byte? FrequenzaRicorrenza { get; set; }
        /// <summary>
        /// [SWSOLOFERIALE] Attiva lo stato di attivazione relativamente alle ricorrenze
        /// </summary>
        public bool? SoloFeriale { get; set; }
        /// <summary>
        /// [RICORRENZALUNEDI] Attiva e disattiva il lunedì per l'attività di ricorrenza
        /// </summary>
        public bool? RicorrenzaLunedi { get; set; }
        /// <summary>
        /// [RICORRENRZAMARTEDI] Attiva e disattiva il martedì per l'attività di ricorrenza
        /// </summary>
        public bool? RicorrenzaMartedi { get; set; }
        /// <summary>
        /// [RICORRENZAMERCOLEDì] Attiva e disattiva il mercoledì per l'attività di ricorrenza
        /// </summary>
        public bool? RicorrenzaMercoledi { get; set; }
        /// <summary>
        /// [RICORRENZAGIOVEDI] Attiva e disattiva il giovedì per l'attività di ricorrenza
        /// </summary>
        public bool? RicorrenzaGiovedi { get; set; }
        /// <summary>
        /// [RICORRENZAVENERDI] Attiva e disattiva il venerdì per l'attività di ricorrenza
        /// </summary>
        public bool? RicorrenzaVenerdi { get; set; }
        /// <summary>
        /// [RICORRENZASABATO] Attiva e disattiva il sabato per l'attività di ricorrenza
        /// </summary>
        public bool? RicorrenzaSabato { get; set; }
        /// <summary>
        /// [RICORRENZADOMENICA] Attiva e disattiva domenica per l'attività di ricorrenza
        /// </summary>
        public bool? RicorrenzaDomenica { get; set; }
        /// <summary>
        /// [GIORNORICORRENZA] Attiva al giorno del mese per l'attività di ricorrenza
        /// </summary>
        public byte? GiornoRicorrenza { get; set; }
        /// <summary>
        /// [NUMEROSETTIMANA] Indica la settima del mese per l'attività di ricorrenza
        /// </summary>
        public string NumeroSettimana { get; set; }
        /// <summary>
        /// [MESERICORRENRZA] Indica il mese dell'anno per l'attività di ricorrenza
        /// </summary>
        public byte? MeseRicorrenza { get; set; }
        /// <summary>
        /// [IDCLIENTIINTERNO] Indica il riferimento a clientiinterno
        /// </summary>
        public int? IdClientiInterno { get; set; }
        /// <summary>
        /// [IDMODIFICATO] Riferimento se appuntamento modificato da altro operatore
        /// </summary>
        public int IdModificato { get; set; }
        /// <summary>
        /// [IDELIMINATORE] Riferimento se appuntamento eliminato da altro operatore
        /// </summary>
        public int IdEliminato { get; set; }
        /// <summary>
        /// Optional link to anagrafica, paired with the anagrafica navigation below.
        /// </summary>
        public int? IdAnagrafica { get; set; }
        /// <summary>
        /// [RIFERIMENTOPPAGHE] Indica la stringa di riferimento per determinare i collegamenti dell'agenda alle presenze
        /// </summary>
        public string RiferimentoPaghe { get; set; }
        /// <summary>
        /// [DESCRIZIONEINTERVENTO] DESCRIZIONE TESTUALE ATTIVITA' INTERNE
        /// </summary>
        public string DescrizioneIntervento { get; set; }
        /// <summary>
        /// Navigations for IdTecnico, IdClientiInterno and IdAnagrafica. clientiinterno and
        /// anagrafica are null when their optional keys are empty.
        /// </summary>
        public virtual tecnici? tecnici { get; set; }
        public virtual clientiinterno? clientiinterno { get; set; }
        public virtual anagrafica? anagrafica { get; set; }
        public virtual List<promemoria>? promemoria { get; set; }
        public virtual List<notaspese>? notaspese { get; set; }
        public virtual List<dafatturare>? dafatturare { get; set; }

        /// <summary>
        /// Child collections start empty, so reminders, expenses and items to invoice can be added
        /// to a new appointment without null checks.
        /// </summary>
        public agenda()
        {
            this.promemoria = new List<promemoria>();
            this.notaspese = new List<notaspese>();
            this.dafatturare = new List<dafatturare>();
        }
    }
}
