/*
 * Airport record with an integer key, a code and a description, where each setter stores the value
 * and then calls the inherited OnPropertyChanged with the property's own name.
 */
using Libreria;

namespace PartenzeArrivi.Model
{
    public class AeroPorti:ZENRELORModel
    {
        private int id;
        private string codice;
        private string descrizione;
        public int Id
        {
            get
            {
                return id;
            }
            set
            {
                // The value is stored before notifying, so a listener that reads Id back during
                // the notification gets the new value.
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
    }
}
