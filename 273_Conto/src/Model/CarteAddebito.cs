/*
 * Pairs a numeric Id with a string Codice; each setter stores the value and then raises a change
 * notification under the property's own name, so bound views refresh.
 */
using Libreria;

namespace Conto.Model
{
    public class CarteAddebito : ZENRELORModel
    {
        int id;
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
