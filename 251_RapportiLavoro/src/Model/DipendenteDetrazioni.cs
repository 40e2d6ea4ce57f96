/*
 * Describes one row of an employee selection list for the detrazioni. Selezionato records whether
 * the row is ticked, and the two ids link the row to a work relationship and a person record. Each
 * setter stores the value and raises a change notification named after the property.
 */
using System;
using Libreria;

namespace RapportiLavoro.Model
{
    public class DipendenteDetrazioni : ZENRELORModel
    {
        bool selezionato;
        int idrapporto;
        int idanagrafe;
        string dipendente;
        DateTime dataassunzione;

        public bool Selezionato
        {
            get
            {
                return selezionato;
            }
            set
            {
                selezionato = value;
                OnPropertyChanged("Selezionato");
            }
        }
        public int IdRapporto
        {
            get
            {
                return idrapporto;
            }
            set
            {
                idrapporto = value;
                OnPropertyChanged("IdRapporto");
            }
        }
        public int IdAnagrafe
        {
            get
            {
                return idanagrafe;
            }
            set
            {
                idanagrafe = value;
                OnPropertyChanged("IdAnagrafe");
            }
        }
        /// <summary>
        /// Unlike Detrazioni.Dipendente, this holds only a display string and not an employee
        /// object.
        /// </summary>
        public string Dipendente
        {
            get
            {
                return dipendente;
            }
            set
            {
                dipendente = value;
                OnPropertyChanged("Dipendente");
            }
        }
        public DateTime DataAssunzione
        {
            get
            {
                return dataassunzione;
            }
            set
            {
                dataassunzione = value;
                OnPropertyChanged("DataAssunzione");
            }
        }

    }
}
