/*
 * Bindable lookup entry with an id and a description; each setter stores the new value and raises
 * a change notification named after the property.
 */
using Libreria;

namespace RapportiLavoro.Model
{
    public class RitenuteEnti : ZENRELORModel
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
