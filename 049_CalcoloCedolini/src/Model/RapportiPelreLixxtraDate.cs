/*
 * Holds a DataInizio and DataFine pair; both are non-nullable and read DateTime.MinValue until
 * set, and the setters do not check that the start precedes the end.
 */
using System;
using Libreria;
using GestioneAnagrafica.Model;

namespace CalcoloCedolini.Model
{
    public class RapportiPelreLixxtraDate : ZENRELORModel
    {
        private DateTime datainizio;
        private DateTime datafine;

        public DateTime DataInizio
        {
            get { return datainizio; }

            set
            {
                datainizio = value;
                OnPropertyChanged("DataInizio");
            }
        }

        public DateTime DataFine
        {
            get { return datafine; }

            set
            {
                datafine = value;
                OnPropertyChanged("DataFine");
            }
        }
    }
}
