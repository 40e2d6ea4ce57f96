/*
 * Holds one flight for binding: id, code, description, type, airport and the coach and taxi times.
 * Each setter stores its value and then calls OnPropertyChanged with the property's own name. Five
 * properties carry OrdineClasse with values 0 to 4, while Id, Codice and Descrizione carry none.
 */
using System;
using Libreria;

namespace Arrivi.Model
{
    public class Voli : ZENRELORModel
    {
        private int id;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        private string codice;
        public string Codice
        {
            get { return codice; }
            set { codice = value; OnPropertyChanged("Codice"); }
        }


        private string descrizione;
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }


        private string tipo;
        /// <summary>
        /// The values run 0, 1, 2, 3, 4 over Tipo, IdAeroporto, CoachOraInizio, CoachOraFine and
        /// TaxiOra. A new property placed in this sequence needs a value that does not collide with
        /// these.
        /// </summary>
        [OrdineClasse(Valore = 0)]
        public string Tipo
        {
            get { return tipo; }
            set { tipo = value; OnPropertyChanged("Tipo"); }
        }


        private int idaeroporto;
        [OrdineClasse(Valore = 1)]
        public int IdAeroporto
        {
            get { return idaeroporto; }
            set { idaeroporto = value; OnPropertyChanged("IdAeroporto"); }
        }


        /// <summary>
        /// An unset TimeSpan is zero, which cannot be told apart from a time of 00:00.
        /// </summary>
        private TimeSpan coachorainizio;
        [OrdineClasse(Valore = 2)]
        public TimeSpan CoachOraInizio
        {
            get { return coachorainizio; }
            set { coachorainizio = value; OnPropertyChanged("CoachOraInizio"); }
        }


        private TimeSpan coachorafine;
        [OrdineClasse(Valore = 3)]
        public TimeSpan CoachOraFine
        {
            get { return coachorafine; }
            set { coachorafine = value; OnPropertyChanged("CoachOraFine"); }
        }


        private TimeSpan taxiora;
        [OrdineClasse(Valore = 4)]
        public TimeSpan TaxiOra
        {
            get { return taxiora; }
            set { taxiora = value; OnPropertyChanged("TaxiOra"); }
        }


    }
}
