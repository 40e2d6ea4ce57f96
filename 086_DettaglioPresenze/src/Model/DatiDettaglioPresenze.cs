/*
 * Holds the data behind a presence-detail report. DettaglioPresenze is a change-notifying model:
 * every setter stores its value and then raises OnPropertyChanged with the property's name, so
 * bound views refresh. It mixes nullable selection values (dates, lookup entities, flags) with
 * nullable totals and averages, which are only stored here and never computed. DatiComponente,
 * StampaDettaglio and Prenotazionirisorse are plain auto-property records with no notification, so
 * changes to them reach no binding on their own.
 */
using GestioneAnagrafica.Model;
using Libreria;
using System;
using System.Windows;

namespace DettaglioPresenze.Model
{
    /// <summary>
    /// Each setter assigns the field before notifying, so a handler that reads the property sees
    /// the new value. The string passed to OnPropertyChanged must match the property name exactly;
    /// renaming a property without updating its literal silently stops bound controls from
    /// refreshing.
    /// </summary>
    public class DettaglioPresenze:ZENRELORModel
    {
        // ****************************************************
        // PROPERTIES
        // ****************************************************
        private Strutturericettive strutturaricettiva;
        /// <summary>
        /// Both dates are nullable, so null stands for "not set"; nothing in this class checks that
        /// DataInizio is not after DataFine.
        /// </summary>
        private DateTime? datainizio;
        private DateTime? datafine;
        private string camera;
        private Risorse risorsa;
        private Tipologierisorse tipologia;
        private Clifor clifor;
        private Ctrhotel contratto;
        private Anagrafica cliente;
        private Province provincia;
        private Comuni nazione;
        /// <summary>
        /// Canale and Mercato share the Canali type, so one list of Canali entries can supply
        /// either selection.
        /// </summary>
        private Canali canale;
        private Canali mercato;
        private string arrangiamento;
        /// <summary>
        /// Nullable flags have three states (null, true, false), so a consumer must treat null
        /// separately rather than as false.
        /// </summary>
        private bool? swregistrati;
        /// <summary>
        /// Visibility is the WPF enum, whose default member is Visible, so a new instance shows the
        /// check until this is set.
        /// </summary>
        private Visibility visibilitacheck;
        /// <summary>
        /// Unlike the other flags this one is a plain bool, so it starts false and can never be
        /// null.
        /// </summary>
        private bool swagenziaassente;
        private bool? swsologratuiti;

        /// <summary>
        /// The totals and averages are nullable so that "not yet calculated" (null) stays distinct
        /// from a real zero.
        /// </summary>
        private decimal? totalesoggiorno;
        private decimal? totaleservizi;
        private int? totalepresenze;
        private decimal? mediasoggiorno;
        private decimal? mediaservizi;
        private decimal? soggiornomedio;



        public Strutturericettive StrutturaRicettiva
        {
            get { return strutturaricettiva; }
            set { this.strutturaricettiva = value; OnPropertyChanged("StrutturaRicettiva"); }
        }


        public DateTime? DataInizio
        {
            get { return datainizio; }
            set { this.datainizio = value; OnPropertyChanged("DataInizio"); }
        }

        public DateTime? DataFine
        {
            get { return datafine; }
            set { this.datafine = value; OnPropertyChanged("DataFine"); }
        }

        public string Camera
        {
            get { return camera; }
            set { this.camera = value; OnPropertyChanged("Camera"); }
        }

        public Risorse Risorsa
        {
            get { return risorsa; }
            set { this.risorsa = value; OnPropertyChanged("Risorsa"); }
        }

        public Tipologierisorse Tipologia
        {
            get { return tipologia; }
            set { this.tipologia = value; OnPropertyChanged("Tipologia"); }
        }

        public Clifor Clifor
        {
            get { return clifor; }
            set { this.clifor = value; OnPropertyChanged("Clifor"); }
        }

        public Ctrhotel Contratto
        {
            get { return contratto; }
            set { this.contratto = value; OnPropertyChanged("Contratto"); }
        }

        public Anagrafica Cliente
        {
            get { return cliente; }
            set { this.cliente = value; OnPropertyChanged("Cliente"); }
        }


        public Province Provincia
        {
            get { return provincia; }
            set { this.provincia = value; OnPropertyChanged("Provincia"); }
        }

        public Comuni Nazione
        {
            get { return nazione; }
            set { this.nazione = value; OnPropertyChanged("Nazione"); }
        }

        public Canali Canale
        {
            get { return canale; }
            set { this.canale = value; OnPropertyChanged("Canale"); }
        }

        public Canali Mercato
        {
            get { return mercato; }
            set { this.mercato = value; OnPropertyChanged("Mercato"); }
        }



        public string Arrangiamento
        {
            get { return arrangiamento; }
            set { this.arrangiamento = value; OnPropertyChanged("Arrangiamento"); }
        }

        /// <summary>
        /// The property name starts in lower case, and its notification string keeps that exact
        /// spelling, "swRegistrati".
        /// </summary>
        public bool? swRegistrati
        {
            get { return swregistrati; }
            set { this.swregistrati = value; OnPropertyChanged("swRegistrati"); }
        }

        public Visibility VisibilitaCheck
        {
            get { return visibilitacheck; }
            set { this.visibilitacheck = value; OnPropertyChanged("VisibilitaCheck"); }
        }

        public bool swAgenziaAssente
        {
            get { return swagenziaassente; }
            set { this.swagenziaassente = value; OnPropertyChanged("swAgenziaAssente"); }
        }

        public bool? swSoloGratuiti
        {
            get { return swsologratuiti; }
            set { this.swsologratuiti = value; OnPropertyChanged("swSoloGratuiti"); }
        }

        public decimal? TotaleSoggiorno
        {
            get { return totalesoggiorno; }
            set { this.totalesoggiorno = value; OnPropertyChanged("TotaleSoggiorno"); }
        }

        public decimal? TotaleServizi
        {
            get { return totaleservizi; }
            set { this.totaleservizi = value; OnPropertyChanged("TotaleServizi"); }
        }

        public int? TotalePresenze
        {
            get { return totalepresenze; }
            set { this.totalepresenze = value; OnPropertyChanged("TotalePresenze"); }
        }

        public decimal? MediaSoggiorno
        {
            get { return mediasoggiorno; }
            set { this.mediasoggiorno = value; OnPropertyChanged("MediaSoggiorno"); }
        }

        public decimal? MediaServizi
        {
            get { return mediaservizi; }
            set { this.mediaservizi = value; OnPropertyChanged("MediaServizi"); }
        }

        public decimal? SoggiornoMedio
        {
            get { return soggiornomedio; }
            set { this.soggiornomedio = value; OnPropertyChanged("SoggiornoMedio"); }
        }
    }

    // classe di transito
    public class DatiComponente 
    {
        /// <summary>
        /// IdComponente is a plain int, so an unset instance carries 0.
        /// </summary>
        public int IdComponente { get; set;}
        /// <summary>
        /// Arrival and departure are non-nullable and default to DateTime.MinValue; Giorni is
        /// stored separately and nothing here keeps it consistent with them.
        /// </summary>
        public DateTime DataArrivo { get; set; }
        public DateTime DataPartenza { get; set; }  
        public int Giorni { get; set; }
        /// <summary>
        /// The amounts are nullable, so a missing amount stays null instead of being reported as 0.
        /// </summary>
        public decimal? ImportoSoggiorno { get; set; }
        public decimal? ImportoServizi { get; set; }


    }

    // dettaglio di una presenze 
    public class StampaDettaglio
    {
        /// <summary>
        /// One row per Giorno; descriptive fields are already plain strings, unlike the
        /// entity-typed fields of DettaglioPresenze.
        /// </summary>
        public DateTime Giorno { get; set; }
        public string Camera { get; set; }
        public string Tipologia { get; set; }
        public int IdComponente { get; set; }
        public int IdCliente { get; set; }
        public string NomeCliente { get; set; }
        public string Provincia { get; set; }
        public string Nazione { get; set; }
        /// <summary>
        /// CodiceClifor is an int while NomeClifor holds the name, so both the code and the text of
        /// the Clifor travel with each row.
        /// </summary>
        public int CodiceClifor { get; set; }
        public string NomeClifor { get; set; }
        public string Arrangiamento { get; set; }
        public string Canale { get; set; }
        public string Mercato { get; set; }
        public string Listino { get; set; }

        /// <summary>
        /// Nullable amounts let a row exist with no price attached.
        /// </summary>
        public decimal? ImportoSoggiorno { get; set; }
        public decimal? ImportoServizi { get; set; }
        /// <summary>
        /// IdPrenotazione together with Progressivo identifies the row within its booking.
        /// </summary>
        public int IdPrenotazione { get; set; }
        public int Progressivo { get; set; }

    }

    public class Prenotazionirisorse
    {
        /// <summary>
        /// Every identifier here is a plain int and defaults to 0 when not set.
        /// </summary>
        public int Id { get; set; }
        public int IdPrenotazioniDettaglio { get; set; }
        public int IdRisorsa { get; set; }
        public int NumeroOspiti { get; set; }
        public string NoteGovernante { get; set; }
        public string NoteRistorante { get; set; }
        /// <summary>
        /// The dates are nullable, so a record can exist before its period or its restaurant note
        /// date is known.
        /// </summary>
        public DateTime? DataNoteRistorante { get; set; }
        public DateTime? DataInizio { get; set; }
        public DateTime? DataFine { get; set; }
        /// <summary>
        /// IdProvenienza and IdPreparazioneCamera are nullable ints, so an absent reference stays
        /// null rather than 0.
        /// </summary>
        public int? IdProvenienza { get; set; }
        public int? IdPreparazioneCamera { get; set; }
        /// <summary>
        /// swNuovoArrivo is a nullable flag, so null is kept apart from an explicit false.
        /// </summary>
        public bool? swNuovoArrivo { get; set; }

    }
}
