/*
 * Represents a pay item with an id, a numeric code and a description; each setter raises a change
 * notification carrying the property name.
 */
using Libreria;

namespace RapportiLavoro.Model
{
    public class Vocipaga : ZENRELORModel
    {
        int id;
        short codice;
        string descrizione;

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
        public short Codice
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
        /// <summary>
        /// LunghezzaMax(30) only marks the limit. The setter stores a string of any length, so any
        /// length check depends on code that reads the attribute.
        /// </summary>
        [LunghezzaMax(30)]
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
}
