/*
 * Defines three bindable flight classes. AeroPorti holds an airport's id, code and description.
 * Voli holds a flight's code, description, type, airport id and three times of day.
 * VisualizzazioneVoli extends Voli with two display strings. Each setter stores its value and
 * passes the property name as a literal string to OnPropertyChanged. No class here validates its
 * data or fills one field from another.
 */
using Libreria;
using System;

namespace Prenotazioni.Model
{
    /// <summary>
    /// A plain id, code and description record with no attributes and no validation.
    /// </summary>
    public class AeroPorti : ZENRELORModel
    {
        private int id;
        public int Id
        {
            get
            {
                return id;
            }

            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        private string codice;
        public string Codice
        {
            get
            {
                return codice;
            }

            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }

        private string descrizione;
        public string Descrizione
        {
            get
            {
                return descrizione;
            }

            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }
    }
    /// <summary>
    /// Flight record with bridator airport and coach and taxi times as time-of-day values.
    /// </summary>
    public class Voli : ZENRELORModel
    {
        private int id;
        public int Id
        {
            get
            {
                return id;
            }

            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        private string codice;
        public string Codice
        {
            get
            {
                return codice;
            }

            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }

        private string descrizione;
        public string Descrizione
        {
            get
            {
                return descrizione;
            }

            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }
        private string tipo;
        [OrdineClasse(Valore = 0)]
        public string Tipo
        {
            get
            {
                return tipo;
            }

            set
            {
                tipo = value;
                OnPropertyChanged("Tipo");
            }
        }
        private int idaeroporto;
        /// <summary>
        /// A plain int; nothing here loads or checks a matching AeroPorti record, and an unset
        /// value reads as 0.
        /// </summary>
        [OrdineClasse(Valore = 1)]
        public int IdAeroporto
        {
            get
            {
                return idaeroporto;
            }

            set
            {
                idaeroporto = value;
                OnPropertyChanged("IdAeroporto");
            }
        }
        private TimeSpan coachorainizio;
        /// <summary>
        /// TimeSpan is not nullable, so an unset time reads as TimeSpan.Zero, the same value as
        /// midnight.
        /// </summary>
        [OrdineClasse(Valore = 2)]
        public TimeSpan CoachOraInizio
        {
            get
            {
                return coachorainizio;
            }

            set
            {
                coachorainizio = value;
                OnPropertyChanged("CoachOraInizio");
            }
        }
        private TimeSpan coachorafine;
        /// <summary>
        /// Nothing checks that CoachOraFine comes after CoachOraInizio.
        /// </summary>
        [OrdineClasse(Valore = 3)]
        public TimeSpan CoachOraFine
        {
            get
            {
                return coachorafine;
            }

            set
            {
                coachorafine = value;
                OnPropertyChanged("CoachOraFine");
            }
        }
        private TimeSpan taxiora;
        [OrdineClasse(Valore = 4)]
        public TimeSpan TaxiOra
        {
            get
            {
                return taxiora;
            }

            set
            {
                taxiora = value;
                OnPropertyChanged("TaxiOra");
            }
        }
    }
    /// <summary>
    /// Adds text for display on top of the Voli fields; both strings are set from outside.
    /// </summary>
    public class VisualizzazioneVoli: Voli
    {
        private string descrizioneaeroporto;
        public string DescrizioneAeroporto
        {
            get
            {
                return descrizioneaeroporto;
            }

            set
            {
                descrizioneaeroporto = value;
                OnPropertyChanged("DescrizioneAeroporto");
            }
        }

        private string descrizioneore;
        /// <summary>
        /// This is a separate stored string and is not built from the TimeSpan properties, so it
        /// changes only when it is assigned.
        /// </summary>
        public string DescrizioneOre
        {
            get
            {
                return descrizioneore;
            }

            set
            {
                descrizioneore = value;
                OnPropertyChanged("DescrizioneOre");
            }
        }
    }
}
