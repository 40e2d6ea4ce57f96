/*
 * Holds one LicenzeDemo row with a name, an e-mail address, a request date and type, a TipoDemo
 * and an expiry date. Every property, Id included, keeps its value in a private field. Each setter
 * then calls OnPropertyChanged with that property's own name, so listeners hear about every
 * assignment.
 */
using Libreria;
using System;

namespace Attivazioni.Model
{
    public class LicenzeDemo : ZENRELORModel
    {
        int id;
        public int Id
        {
            get { return id; }
            // The setter notifies even when the new value equals the current one, so assigning the
            // same Id twice raises two notifications.
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        string ragionprinevane;
        public string RagionprineVane
        {
            get { return ragionprinevane; }
            set
            {
                ragionprinevane = value;
                OnPropertyChanged("RagionprineVane");
            }
        }
        /// <summary>
        /// DataScadenza and DataRichiesta are non-nullable, so an instance whose dates were never
        /// set reports DateTime.MinValue instead of null.
        /// </summary>
        DateTime datascadenza;
        public DateTime DataScadenza
        {
            get { return datascadenza; }
            set
            {
                datascadenza = value;
                OnPropertyChanged("DataScadenza");
            }
        }
        string tipodemo;
        public string TipoDemo
        {
            get { return tipodemo; }
            set
            {
                tipodemo = value;
                OnPropertyChanged("TipoDemo");
            }
        }
        string indirizzoemail;
        public string IndirizzoEmail
        {
            get { return indirizzoemail; }
            set
            {
                indirizzoemail = value;
                OnPropertyChanged("IndirizzoEmail");
            }
        }
        DateTime datarichiesta;
        public DateTime DataRichiesta
        {
            get { return datarichiesta; }
            set
            {
                datarichiesta = value;
                OnPropertyChanged("DataRichiesta");
            }
        }
        string tiporichiesta;
        public string TipoRichiesta
        {
            get { return tiporichiesta; }
            set
            {
                tiporichiesta = value;
                OnPropertyChanged("TipoRichiesta");
            }
        }

    }
}
