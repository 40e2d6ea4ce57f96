/*
 * Bindable row for choosing bookings to process, with a selection flag beside the booking id, its
 * description, guest total, resource and arrival date.
 */
using Libreria;
using System;

namespace Arrivi.Model
{
    public class ElencoPassportScan : ZENRELORModel
    {
        private int idprenotazione;
        public int IdPrenotazione
        {
            get { return idprenotazione; }
            set { idprenotazione = value; OnPropertyChanged("IdPrenotazione"); }
        }


        /// <summary>
        /// Selezionata raises a change notification like the other fields, so a bound check box and
        /// code that reads it stay in step.
        /// </summary>
        private bool selezionata;
        public bool Selezionata
        {
            get { return selezionata; }
            set { selezionata = value; OnPropertyChanged("Selezionata"); }
        }


        private string descrizione;
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }


        private int totaleospiti;
        public int TotaleOspiti
        {
            get { return totaleospiti; }
            set { totaleospiti = value; OnPropertyChanged("TotaleOspiti"); }
        }


        private int idrisorsa;
        public int IdRisorsa
        {
            get { return idrisorsa; }
            set { idrisorsa = value; OnPropertyChanged("IdRisorsa"); }
        }


        /// <summary>
        /// An arrival date that was never set holds DateTime.MinValue.
        /// </summary>
        private DateTime dataarrivo;
        public DateTime DataArrivo
        {
            get { return dataarrivo; }
            set { dataarrivo = value; OnPropertyChanged("DataArrivo"); }
        }

    }
}
