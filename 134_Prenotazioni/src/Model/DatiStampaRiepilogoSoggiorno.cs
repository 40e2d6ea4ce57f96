/*
 * Plain data holders for the stay-summary print: one heading object owns a list of stay rows and a
 * list of charge rows, filled by the provider's query.
 */
using System;
using System.Collections.Generic;

namespace Prenotazioni.Model
{
    /// <summary>
    /// The data of a booking's stay summary: its heading, its stays and its charge lines, and the
    /// booking's history as HTML.
    /// </summary>
    public class DatiStampaRiepilogoSoggiorno
    {
        public int CodiceStampa { get; set; }
        public int Progressivo { get; set; }
        public DateTime DataPrenotazione { get; set; }
        public string Descrizione { get; set; }
        public string Cliente { get; set; }
        public string Agenzia { get; set; }
        public DateTime DataInizio { get; set; }
        public DateTime DataFine { get; set; }
        public string Stato { get; set; }
        /// <summary>
        /// Both lists start empty, so the provider can Add to them without creating them, and a
        /// booking with no detail rows yields empty lists rather than null.
        /// </summary>
        public List<SoggiornoRiepilogo> Soggiorni { get; set; } = new List<SoggiornoRiepilogo>();
        public List<AddebitoRiepilogo> Addebiti { get; set; } = new List<AddebitoRiepilogo>();
        /// <summary>
        /// The summary query in the provider does not set this, so it stays null unless other code
        /// fills it.
        /// </summary>
        public string storicoprenotazionihtml { get; set; }
    }

    public class SoggiornoRiepilogo
    {
        public string Descrizione { get; set; }
        public DateTime DataArrivo { get; set; }
        public DateTime DataPartenza { get; set; }
        /// <summary>
        /// Room codes and room-type entries already joined with ", " into one text.
        /// </summary>
        public string Camere { get; set; }
        /// <summary>
        /// Guests on the rooms plus guests on the room types for that stay.
        /// </summary>
        public int Ospiti { get; set; }
    }

    public class AddebitoRiepilogo
    {
        public string Servizio { get; set; }
        public DateTime DataInizio { get; set; }
        /// <summary>
        /// The only nullable date in these rows: a charge may have no end date.
        /// </summary>
        public DateTime? DataFine { get; set; }
        public decimal Quantita { get; set; }
        public decimal Valore { get; set; }
    }
}
