/*
 * Plain booking record with no behaviour: structure and hall identifiers, display texts, booking
 * and event dates, a set of nullable yes/no flags, guest counts and an optional expiry.
 */
using Libreria.DataContext;
using Libreria.Model;
using LibreriaHotel;
using LibreriaHotel.VarieHotel;
using Microsoft.EntityFrameworkCore;
using static Libreria.FunzioniMessaggi;
using static Libreria.FunzioniNumeriche;
using static Libreria.FunzioniStringa;
using static Libreria.InfoGlobali;

namespace TableauEventi.Model
{
    public class Prenotazione
    {        
        public int Id { get; set; }
        /// <summary>
        /// Nullable here while IdSala is a plain int, so a hall id value (possibly 0) is always
        /// present but a structure id may be missing.
        /// </summary>
        public int? IdStruttura { get; set; }
        public int IdSala { get; set; }
        public int Progressivo { get; set; }
        public string? Descrizione { get; set; }
        public string? Struttura { get; set; }
        public string? Sala { get; set; }
        public DateTime DataPrenotazione { get; set; }
        public DateTime DataInizio { get; set; }
        public DateTime DataFine { get; set; }
        public string? Agenzia { get; set; }
        public string? Colore { get; set; }
        public string? RagionprineVane { get; set; }
        public string? Note { get; set; }
        public bool? swNR { get; set; }
        public bool? swLocationEsclusiva { get; set; }
        public bool? swAllestimentoFloreale { get; set; }
        public bool? swIntrattenimentoMusicale { get; set; }
        public bool? swCaparra { get; set; }
        public bool? swOpzioneScaduta { get; set; }
        /// <summary>
        /// Adulti and Bambini may be null while Ospiti cannot; nothing in this class keeps Ospiti
        /// equal to their sum.
        /// </summary>
        public int? Adulti { get; set; }
        public int? Bambini { get; set; }
        public int Ospiti { get; set; }
        public DateTime? Scadenza { get; set; }
    }
}
