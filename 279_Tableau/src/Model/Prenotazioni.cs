/*
 * Prenotazione is a flat booking record holding dates, guest counts, status flags, guest names,
 * messages and per-component data. DatoComponente is the small id and text pair listed inside it.
 * None of these types raise change notifications or compute any value; they only hold whatever
 * callers assign.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using Libreria;
using System.Text.Json.Serialization;

namespace Tableau.Model
{
    public class Prenotazione
    {
        /// <summary>
        /// IdStruttura, InPartenza, Partiti and Incasa are nullable, so null stays distinct from
        /// zero. Messaggi, Ospiti and DatiComponenti stay null until assigned, since nothing
        /// initialises them.
        /// </summary>
        public int Id { get; set; }
        public int? IdStruttura { get; set; }
        public string Descrizione { get; set; }
        public DateTime DataArrivo { get; set; }
        public DateTime DataPartenza { get; set; }
        public DateTime DataInizioImpegno { get; set; }
        public DateTime DataFineImpegno { get; set; }

        public DateTime DataInizio { get; set; }
        public DateTime DataFine { get; set; }
        public string Colore { get; set; }
        public int Pax { get; set; }
        public int Prenotati { get; set; }
        public int? InPartenza { get; set; }
        public int? Partiti { get; set; }
        public int? Incasa { get; set; }
        public int Progressivo { get; set; }
        public ObservableCollection<Messaggihotel> Messaggi { get; set; }
        public int nrMessaggi { get; set; }
        public bool swAddebiti { get; set; }
        public string TooltipText { get; set; }
        public bool? swDaRifare { get; set; }
        public string StatoHK { get; set; }
        public int IdRisorsa { get; set; }
        public string Stato { get; set; }
        public string NumeroCamera { get; set; }
        public int CheckIn { get; set; }
        public int CheckOut { get; set; }
        public bool swParcheggio { get; set; }
        /// <summary>
        /// swNR is a public field rather than a property, so System.Text.Json skips it by default
        /// and WPF data binding cannot target it.
        /// </summary>
        public bool swNR = false;  //non rifatta

        public bool swCambioin { get; set; }
        public bool swCambioout { get; set; }
        public List<string> Ospiti { get; set; }
        public int nraddebiti { get; set; }
        public int nrtassa { get; set; }
        public int incasaoggi { get; set; }
        public bool swPrivacy { get; set; }
        public string Ombrellone { get; set; }
        public bool swAddebitiBloccati { get; set; }
        public bool swDaRegistrare { get; set; }
        public bool swLateCkout { get; set; }

        /// <summary>
        /// OraPartenza is nullable, so a booking with no departure time holds null rather than
        /// midnight.
        /// </summary>
        public TimeSpan? OraPartenza { get; set; }


        public string Attivita { get; set; }

        public List<DatoComponente> DatiComponenti { get; set; }

    }

    public class DatoComponente
    {
        public int Id { get; set; }
        public string RagionprineVane { get; set; }
    }


}
