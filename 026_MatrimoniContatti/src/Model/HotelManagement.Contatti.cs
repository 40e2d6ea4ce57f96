/*
 * Holds one contact record as a bindable model. Each setter stores its field and raises
 * OnPropertyChanged with the property's own name, except IdEvento. The view model creates
 * instances in NuovoContatto and NuovoContattoEsterno and loads them through the provider. It
 * passes them back to the provider for saving, deleting, changing state and confirming an event.
 * Nullable ids and dates stand for a value not chosen yet. The view model treats Id 0 as a contact
 * that is not saved yet, and a non-null IdEvento as a contact already turned into an event.
 */
using Libreria;
using MatrimoniContatti.WPF.PgUC;
using System;

namespace MatrimoniContatti.Model
{
    public class Contatti : ZENRELORModel
    {
        /// <summary>
        /// Stays 0 on a new contact; CanCancellaContatto, CanConfermaEvento and GetDateOpzionate
        /// all refuse a contact whose Id is 0.
        /// </summary>
        private int id;

        public int Id
        {
            get { return id; }
            // The string passed to OnPropertyChanged must match the property name exactly, or
            // bindings on that property are not refreshed.
            set { id = value; OnPropertyChanged("Id"); }
        }

        private DateTime datacontatto;

        public DateTime DataContatto
        {
            get { return datacontatto; }
            set { datacontatto = value; OnPropertyChanged("DataContatto"); }
        }
           
        private string descrizione;

        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }
        
        /// <summary>
        /// ConfermaEvento stops with a message while this is null, and otherwise uses it to load
        /// the rooms of the venue.
        /// </summary>
        private int? idstruttura;

        public int? IdStruttura
        {
            get { return idstruttura; }
            set { idstruttura = value; OnPropertyChanged("IdStruttura"); }
        }


        private int? idanagrafica1;

        public int? IdAnagrafica1
        {
            get { return idanagrafica1; }
            set { idanagrafica1 = value; OnPropertyChanged("IdAnagrafica1"); }
        }

        private int? idanagrafica2;

        public int? IdAnagrafica2
        {
            get { return idanagrafica2; }
            set { idanagrafica2 = value; OnPropertyChanged("IdAnagrafica2"); }
        }

  
        private string tipoEvento;

        public string TipoEvento
        {
            get { return tipoEvento; }
            set { tipoEvento = value; OnPropertyChanged("TipoEvento"); }
        }


        /// <summary>
        /// AggiornaContatto and GetDateOpzionate accept a contact only if both PeriodoDal and
        /// PeriodoAl are set, or at least one DataOpzionata is set.
        /// </summary>
        private DateTime? periododal;

        public DateTime? PeriodoDal
        {
            get { return periododal; }
            set { periododal = value; OnPropertyChanged("PeriodoDal"); }
        }

        private DateTime? periodoal;

        public DateTime? PeriodoAl
        {
            get { return periodoal; }
            set { periodoal = value; OnPropertyChanged("PeriodoAl"); }
        }

        /// <summary>
        /// ConfermaEvento offers the three DataOpzionata values, nulls included, as the candidate
        /// dates; NuovoContattoEsterno fills DataOpzionata1 with the date it receives.
        /// </summary>
        private DateTime? dataopzionata1;

        public DateTime? DataOpzionata1
        {
            get { return dataopzionata1; }
            set { dataopzionata1 = value; OnPropertyChanged("DataOpzionata1"); }
        }

        private DateTime? dataopzionata2;

        public DateTime? DataOpzionata2
        {
            get { return dataopzionata2; }
            set { dataopzionata2 = value; OnPropertyChanged("DataOpzionata2"); }
        }

        private DateTime? dataopzionata3;

        public DateTime? DataOpzionata3
        {
            get { return dataopzionata3; }
            set { dataopzionata3 = value; OnPropertyChanged("DataOpzionata3"); }
        }

        private int? idcanale;

        public int? IdCanale
        {
            get { return idcanale; }
            set { idcanale = value; OnPropertyChanged("IdCanale"); }
        }


         private int? numeroospiti;

        public int? NumeroOspiti
        {
            get { return numeroospiti; }
            set { numeroospiti = value; OnPropertyChanged("NumeroOspiti"); }
        }

        private bool? swritocivile;

        public bool? swRitoCivile
        {
            get { return swritocivile; }
            set { swritocivile = value; OnPropertyChanged("swRitoCivile"); }
        }

        private string notemenu;

        public string NoteMenu
        {
            get { return notemenu; }
            set { notemenu = value; OnPropertyChanged("NoteMenu"); }
        }

        private DateTime? datascadenzaopzione;

        public DateTime? DataScadenzaOpzione
        {
            get { return datascadenzaopzione; }
            set { datascadenzaopzione = value; OnPropertyChanged("DataScadenzaOpzione"); }
        }


        private string stato;

        /// <summary>
        /// Status code, the value recorded in history and changed through ModificaStato;
        /// DescrizioneStato holds bridator label.
        /// </summary>
        public string Stato
        {
            get { return stato; }
            set { stato = value; OnPropertyChanged("Stato"); }
        }

              /// <summary>
              /// Once this is non-null, CanConfermaEvento returns false, so the same contact cannot
              /// be confirmed a second time.
              /// </summary>
              private int? idevento;

        public int? IdEvento
        {
            get { return idevento; }
            // Unlike the other setters, this one raises no change notification, so a bound view
            // picks up a new value only when it reads the property again.
            set { idevento = value; }
        }

        private decimal? prezzoadulti;

        public decimal? PrezzoAdulti
        {
            get { return prezzoadulti; }
            set { prezzoadulti = value; OnPropertyChanged("PrezzoAdulti"); }
        }

        private decimal? prezzobambini;

        public decimal? PrezzoBambini
        {
            get { return prezzobambini; }
            set { prezzobambini = value; OnPropertyChanged("PrezzoBambini"); }
        }

        private DateTime? dataevento;

        public DateTime? DataEvento
        {
            get { return dataevento; }
            set { dataevento = value; OnPropertyChanged("DataEvento"); }
        }

        //QUESTI VALORI NN SONO PRESENTI IN TABELLA ==================================================

        private string struttura;

        public string Struttura
        {
            get { return struttura; }
            set { struttura = value; OnPropertyChanged("Struttura"); }
        }

         private string referente1;

        public string Referente1
        {
            get { return referente1; }
            set { referente1 = value; OnPropertyChanged("Referente1"); }
        }

         private string referente2;

        public string Referente2
        {
            get { return referente2; }
            set { referente2 = value; OnPropertyChanged("Referente2"); }
        }
        
        private string canale;

        public string Canale
        {
            get { return canale; }
            set { canale = value; OnPropertyChanged("Canale"); }
        }


        /// <summary>
        /// testocontatti groups the loaded contacts by this text to build its per-state counts.
        /// </summary>
        private string descrizionestato;

        public string DescrizioneStato
        {
            get { return descrizionestato; }
            set { descrizionestato = value; OnPropertyChanged("DescrizioneStato"); }
        }


        private string descrizioneevento;

        public string DescrizioneEvento
        {
            get { return descrizioneevento; }
            set { descrizioneevento = value; OnPropertyChanged("DescrizioneEvento"); }
        }
        
        private string statoprecedente;

        public string StatoPrecedente
        {
            get { return statoprecedente; }
            set { statoprecedente = value; OnPropertyChanged("StatoPrecedente"); }
        }

        private string descrizionestatoprecedente;

        public string DescrizioneStatoPrecedente
        {
            get { return descrizionestatoprecedente; }
            set { descrizionestatoprecedente = value; OnPropertyChanged("DescrizioneStatoPrecedente"); }
        }

        /// <summary>
        /// A plain int, unlike NumeroOspiti, so it reads 0 rather than null when no value has been
        /// given.
        /// </summary>
        private int numerobambini;

        public int NumeroBambini
        {
            get { return numerobambini; }
            set { numerobambini = value; OnPropertyChanged("NumeroBambini"); }
        }

    }
}
