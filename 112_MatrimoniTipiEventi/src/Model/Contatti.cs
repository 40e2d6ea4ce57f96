/*
 * Bindable record holding a date, description, event type, period, up to three optioned dates with
 * an option deadline, guest count, civil-rite flag, menu notes and status, plus nullable ids
 * beside string fields shown in their place. Every setter stores its value and calls
 * OnPropertyChanged with a literal name, with no equality check, so assigning an unchanged value
 * still raises a notification. No setter validates or cross-checks values, and nothing here keeps
 * an id and its text field in step, so whoever fills the object must set both.
 */
using System;

namespace MatrimoniTipiEventi.Model
{
    public class Contatti : Libreria.ZENRELORModel
    {
        int id;
        /// <summary>
        /// The names passed to OnPropertyChanged are string literals, so renaming a property
        /// without changing its string leaves bindings to the new name without notifications.
        /// </summary>
        public int Id { 
            get => id;
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }

        }
        DateTime datacontatto;
        /// <summary>
        /// Not nullable, so an object whose date was never assigned reports DateTime.MinValue
        /// rather than an empty date.
        /// </summary>
        public DateTime DataContatto
        {
            get => datacontatto;
            set
            {
                datacontatto = value;
                OnPropertyChanged("DataContatto");
            }
        }

        string descrizione;
        public string Descrizione { 
            get=>descrizione;
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        
        }
        /// <summary>
        /// Null means no venue is linked; Struttura holds bridator description for display.
        /// </summary>
        int? idstruttura;

        public int? IdStruttura
        {
            get => idstruttura;
            set
            {
                idstruttura = value;
                OnPropertyChanged("IdStruttura");
            }
        }
        int? idanagrafica1;
        /// <summary>
        /// Null means unset. The two IdAnagrafica values are independent, so nothing stops both
        /// from holding the same id.
        /// </summary>
        public int? IdAnagrafica1
        {
            get => idanagrafica1;
            set
            {
                idanagrafica1 = value;
                OnPropertyChanged("IdAnagrafica1");
            }
        }

        int? idanagrafica2;
        public int? IdAnagrafica2
        {
            get => idanagrafica2;
            set
            {
                idanagrafica2 = value;
                OnPropertyChanged("IdAnagrafica2");
            }
        }

        string tipoEvento;
        /// <summary>
        /// Held as a string, not as a numeric id like the link fields.
        /// </summary>
        public string TipoEvento
        {
            get => tipoEvento;
            set
            {
                tipoEvento = value;
                OnPropertyChanged("TipoEvento");
            }
        }


        DateTime? periododal;
        /// <summary>
        /// Either bound may be null on its own, and no check keeps PeriodoDal at or before
        /// PeriodoAl.
        /// </summary>
        public DateTime? PeriodoDal
        {
            get => periododal;
            set
            {
                periododal = value;
                OnPropertyChanged("PeriodoDal");
            }
        }

        DateTime? periodoal;
        public DateTime? PeriodoAl
        {
            get => periodoal;
            set
            {
                periodoal = value;
                OnPropertyChanged("PeriodoAl");
            }
        }

        DateTime? dataopzionata1;
        /// <summary>
        /// The three optioned dates are separate nullable fields, not a list, so a fourth date
        /// would need another field and property pair.
        /// </summary>
        public DateTime? DataOpzionata1
        {
            get => dataopzionata1;
            set
            {
                dataopzionata1 = value;
                OnPropertyChanged("DataOpzionata1");
            }
        }
        DateTime? dataopzionata2;
        public DateTime? DataOpzionata2
        {
            get => dataopzionata2;
            set
            {
                dataopzionata2 = value;
                OnPropertyChanged("DataOpzionata2");
            }
        }
        DateTime? dataopzionata3;
        public DateTime? DataOpzionata3
        {
            get => dataopzionata3;
            set
            {
                dataopzionata3 = value;
                OnPropertyChanged("DataOpzionata3");
            }
        }

        /// <summary>
        /// Null means no sales channel is linked; Canale holds bridator description.
        /// </summary>
        int? idcanale;
        public int? IdCanale
        {
            get => idcanale;
            set
            {
                idcanale = value;
                OnPropertyChanged("IdCanale");
            }
        }

        int? numeroospiti;
        /// <summary>
        /// Null means unknown. The setter accepts any int, including zero and negatives.
        /// </summary>
        public int? NumeroOspiti
        {
            get => numeroospiti;
            set
            {
                numeroospiti = value;
                OnPropertyChanged("NumeroOspiti");
            }
        }

        /// <summary>
        /// Three states: true, false, or null when not stated.
        /// </summary>
        bool? swritocivile;
        /// <summary>
        /// The property name starts in lowercase and the notified name matches it exactly, so
        /// bindings must use swRitoCivile with that casing.
        /// </summary>
        public bool? swRitoCivile
        {
            get => swritocivile;
            set
            {
                swritocivile = value;
                OnPropertyChanged("swRitoCivile");
            }
        }
        string notemenu;
        public string NoteMenu
        {
            get => notemenu;
            set
            {
                notemenu = value;
                OnPropertyChanged("NoteMenu");
            }
        }

        DateTime? datascadenzaopzione;
        /// <summary>
        /// Not compared with the optioned dates here, so a deadline earlier than all of them is
        /// accepted.
        /// </summary>
        public DateTime? DataScadenzaOpzione
        {
            get => datascadenzaopzione;
            set
            {
                datascadenzaopzione = value;
                OnPropertyChanged("DataScadenzaOpzione");
            }
        }
        /// <summary>
        /// Stato is the status value and DescrizioneStato is bridator text for display.
        /// </summary>
        string stato;
        public string Stato
        {
            get => stato;
            set
            {
                stato = value;
                OnPropertyChanged("Stato");
            }
        }

        string struttura;
        public string Struttura
        {
            get => struttura;
            set
            {
                struttura = value;
                OnPropertyChanged("Struttura");
            }
        }
        string referente1;
        /// <summary>
        /// Plain text kept apart from IdAnagrafica1 and IdAnagrafica2. Setting either id leaves
        /// this value unchanged.
        /// </summary>
        public string Referente1
        {
            get => referente1;
            set
            {
                referente1 = value;
                OnPropertyChanged("Referente1");
            }
        }
        string referente2;
        public string Referente2
        {
            get => referente2;
            set
            {
                referente2 = value;
                OnPropertyChanged("Referente2");
            }
        }
        string canale;

        public string Canale
        {
            get => canale;
            set
            {
                canale = value;
                OnPropertyChanged("Canale");
            }
        }
        string descrizionestato;
        public string DescrizioneStato
        {
            get => descrizionestato;
            set
            {
                descrizionestato = value;
                OnPropertyChanged("DescrizioneStato");
            }

        }

        


    }
}
