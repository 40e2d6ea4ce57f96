/*
 * Groups an Azienda, a Dipendente, an optional period (PeriodoDal to PeriodoAl), an optional
 * DataVariazione, a collection of Anagraficafamiliari records and one Anagraficaredditi record
 * into a single bindable object. Each setter stores the value and then raises OnPropertyChanged
 * with the property's own name. There is no equality check, so assigning the same value again
 * still sends a notification.
 */
using System;
using System.Collections.ObjectModel;
using Libreria;

namespace RapportiLavoro.Model
{
    public class ANF : ZENRELORModel
    {
        private Azienda azienda;

        private Dipendente dipendente;

        private DateTime? periododal;

        private DateTime? periodoal;

        private DateTime? datavariazione;

        /// <summary>
        /// Starts null because no constructor creates it, so callers must assign a collection
        /// before adding members. Edits inside the collection raise the collection's own events,
        /// not a Familiari change.
        /// </summary>
        private ObservableCollection<Anagraficafamiliari> familiari;

        private Anagraficaredditi reddito;

        public Azienda Azienda
        {
            get { return azienda; }
            set { azienda = value; OnPropertyChanged("Azienda"); }
        }

        public Dipendente Dipendente
        {
            get { return dipendente; }
            set { dipendente = value; OnPropertyChanged("Dipendente"); }
        }

        public DateTime? PeriodoDal
        {
            get { return periododal; }
            set { periododal = value; OnPropertyChanged("PeriodoDal"); }
        }

        public DateTime? PeriodoAl
        {
            get { return periodoal; }
            set { periodoal = value; OnPropertyChanged("PeriodoAl"); }
        }

        public DateTime? DataVariazione
        {
            get { return datavariazione; }
            set { datavariazione = value; OnPropertyChanged("DataVariazione"); }
        }

        public ObservableCollection<Anagraficafamiliari> Familiari
        {
            get { return familiari; }
            set { familiari = value; OnPropertyChanged("Familiari"); }
        }

        public Anagraficaredditi Reddito
        {
            get { return reddito; }
            set { reddito = value; OnPropertyChanged("Reddito"); }
        }
    }
}
