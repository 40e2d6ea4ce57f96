/*
 * Models a cost centre as an int Id, a description and a string Codice, calling OnPropertyChanged
 * after every assignment.
 */
using Libreria;

namespace ProspettiContabili.Model
{
    public class Centricosto : ZENRELORModel
    {
        int id;
        string descrizione;
        string codice;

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

        /// <summary>
        /// Descrizione is declared up to 100 characters, twice the limit on activity and position
        /// descriptions, and the setter itself truncates nothing.
        /// </summary>
        [LunghezzaMax(100)]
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
    }
}
