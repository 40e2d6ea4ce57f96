/*
 * Bindable cost-centre entry with an integer Id and a text Descrizione. Both setters store the
 * value first and then raise OnPropertyChanged, so listeners read the new value.
 */
using Libreria;

namespace DatiStatistici.Model
{
    public class CentroCosto : ZENRELORModel
    {
        private int id;
        private string descrizione;

        public int Id 
        { 
            get { return id; }
            set 
            { 
                id = value;
                OnPropertyChanged(nameof(Id));
            } 
        }

        public string Descrizione 
        {
            get { return descrizione; }
            set 
            { 
                descrizione = value; 
                OnPropertyChanged(nameof(Descrizione));
            }
        }


    }
}
