/*
 * Two small lookup models, each an id plus a text description. The view model loads lists of them
 * from the provider. It puts an extra structure entry with Id 0 and text "TUTTE" at the top of the
 * structure list, to serve as the "all" choice of the filter.
 */
using Libreria;

namespace MatrimoniContatti.Model
{
    public class StrutturaRicettiva : ZENRELORModel
    {
        private int id;

        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }
          
        private string descrizione;

        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }
    }

    public class Canale : ZENRELORModel
    {
        private int id;

        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }
          
        private string descrizione;

        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }
    }
}
