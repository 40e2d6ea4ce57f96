/*
 * Flight definition with an id, a code, a description, a Tipo string, an int IdAeroporto and three
 * TimeSpan times for coach start, coach end and taxi. Every setter stores its value and then
 * raises the inherited OnPropertyChanged with the matching name. Id, Codice and Descrizione carry
 * no OrdineClasse attribute.
 */
using Libreria;
using System;

namespace PartenzeArrivi.Model
{
    /// <summary>
    /// Flight with bridator type, airport and coach and taxi times; OrdineClasse gives each property a
    /// position.
    /// </summary>
    public class Voli:ZENRELORModel
    {
        private int id;
        private string codice;
        private string descrizione;
        private string tipo;
        /// <summary>
        /// IdAeroporto stores an int key, the same type as AeroPorti.Id, rather than a reference to
        /// an AeroPorti object.
        /// </summary>
        private int idaeroporto;
        /// <summary>
        /// TimeSpan fields default to zero, so an unset coach or taxi time reads as 00:00:00 rather
        /// than as missing.
        /// </summary>
        private TimeSpan coachorainizio;
        private TimeSpan coachorafine;
        private TimeSpan taxiora;
        public int Id
        {
            get
            {
                return id;
            }
            set
            {
                id=value;
                OnPropertyChanged("Id");
            }
        }
        public string Codice
        {
            get
            {
                return codice;
            }
            set
            {
                codice=value;
                OnPropertyChanged("Codice");
            }
        }
        public string Descrizione
        {
            get
            {
                return descrizione;
            }
            set
            {
                descrizione=value;
                OnPropertyChanged("Descrizione");
            }
        }

        /// <summary>
        /// Tipo accepts any string, since no length or value check happens in this class.
        /// </summary>
        [OrdineClasse(Valore = 0)]
        public string Tipo
        {
            get
            {
                return tipo;
            }
            set
            {
                tipo=value;
                OnPropertyChanged("Tipo");
            }
        }
        [OrdineClasse(Valore = 1)]
        public int IdAeroporto
        {
            get
            {
                return idaeroporto;
            }
            set
            {
                idaeroporto=value;
                OnPropertyChanged("IdAeroporto");
            }
        }
        /// <summary>
        /// Nothing ties CoachOraFine to CoachOraInizio, so an end earlier than the start is kept as
        /// set.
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
                coachorainizio=value;
                OnPropertyChanged("CoachOraInizio");
            }
        }
        [OrdineClasse(Valore = 3)]
        public TimeSpan CoachOraFine
        {
            get
            {
                return coachorafine;
            }
            set
            {
                coachorafine=value;
                OnPropertyChanged("CoachOraFine");
            }
        }

        /// <summary>
        /// TaxiOra is a single time with no end counterpart, unlike the coach pair.
        /// </summary>
        [OrdineClasse(Valore = 4)]
        public TimeSpan TaxiOra
        {
            get
            {
                return taxiora;
            }
            set
            {
                taxiora=value;
                OnPropertyChanged("TaxiOra");
            }
        }
    }
}
