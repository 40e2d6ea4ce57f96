/*
 * Holds a room as an id, a code and a description. Every setter stores the value and raises a
 * property-changed notification under the property's name, so bindings refresh.
 */
namespace MatrimoniEventi.Model
{
    public class Sala:Libreria.ZENRELORModel
    {
        private int id;
        private string codice;
        private string descrizione;

        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }

        }
        public string Codice
        {
            get { return codice; }
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }

        }

        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }

        }
    }
}
