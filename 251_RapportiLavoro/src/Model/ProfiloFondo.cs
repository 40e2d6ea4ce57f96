/*
 * Bindable lookup entry of an id and a description; both setters store the value and raise a
 * change notification under the property's own name.
 */
using Libreria;

namespace RapportiLavoro.Model
{
    public class ProfiloFondo : ZENRELORModel
    {
        private int id;

        public int Id
        {
            get { return id; }
            set { id = value;
                OnPropertyChanged("Id");
            }
        }

        private string descrizione;

        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

    }
}
