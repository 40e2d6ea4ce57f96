/*
 * Holds one TipiIncasi entry, an integer Id paired with a Descrizione, as a bindable model. Each
 * setter stores the value and then raises a change notification, and no validation is done.
 */
using Libreria;
using static Libreria.clsStringhe;

namespace RapportiLavoro.Model
{
    public class TipiIncasi : ZENRELORModel
    {
        int id;
        public int Id
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged("ID");
            }
        }
        string descrizione;
        public string Descrizione
        {
            get => descrizione;
            set
            {
                descrizione = value;
                OnPropertyChanged(nameof(Descrizione));
            }
        }

    }
}
