/*
 * Flattens one booking as placed on a resource in the planning. It holds the ids of the booking,
 * structure, resource and detail, two pairs of start and end dates, guests, agency, board, status,
 * notes, times and colours, plus a set of boolean flags. It is a plain data holder with no change
 * notification, so setting a property does not refresh bound views by itself.
 */
using Libreria;
using System;
using System.Collections.ObjectModel;

namespace Planning.Model
{
    public class Prenotazione 
    {
        public int Id { get; set; }
        public int IdPrenotazione { get; set; }
        public int IdStrutturaRicettiva { get; set; }
        public int IdRisorsa { get; set; }
        public DateTime DataInizioImpegno { get; set; }
        public DateTime DataFineImpegno { get; set; }
        public DateTime DataInizio { get; set; }
        public DateTime DataFine { get; set; }
        public String? Descrizione { get; set; }
        public String? Colore { get; set; }
        public int Progressivo { get; set; }
        public String? CodiceRisorsa { get; set; }
        public int IdDettaglio { get; set; }
        public int Ospiti { get; set; }
        public bool swPartiti { get; set; }
        public String? Agenzia { get; set; }
        public String? Note { get; set; }
        public String? Arrangiamento { get; set; }
        public String? Stato { get; set; }
        public bool swChiusa { get; set; }
        public DateTime DataInserimento { get; set; }
        /// <summary>
        /// Nullable, unlike the other sw flags, so a missing value stays null rather than false.
        /// </summary>
        public bool? swBloccata { get; set; }
        public DateTime? DataScadenza { get; set; }
        public String? Prenotato { get; set; }
        public String? MotivoChiusura { get; set; }
        public int incasa { get; set; }
        public String? TipologiaVendita { get; set; }
        public String? TipologiaAssegnata { get; set; }
        public String? NoteRicevimento { get; set; }
        public bool swNR { get; set; }
        public String? OraPartenza { get; set; }
        public String? OraArrivo { get; set; }  
        public String? PreparazioneCamera { get; set; }
        public bool swPassanti { get; set; }
        public bool swNotRef { get; set; }
        public string? ColoreTipologia { get; set; }
        public String? DescrizioneDettaglio { get; set; }

        /// <summary>
        /// May be null as well as empty, so code that walks the activities must check for null
        /// first.
        /// </summary>
        public ObservableCollection<Prenotazioniattivita>? ListaAttivita { get; set; }

        public decimal PrezzoMedio { get; set; }
    }
}
