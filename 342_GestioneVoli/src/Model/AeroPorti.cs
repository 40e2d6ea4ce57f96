/*
 * Holds one airport record (Id, code, description) as a bindable model: each setter stores the
 * value, then raises a change notification under the property's name so bound views refresh.
 */
using Libreria;

namespace GestioneVoli.Model
{
    public class AeroPorti : ZENRELORModel
    {
        private int id;
        private string codice;
        private string descrizione;

        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        public string Codice
        {
            get { return codice; }
            set { codice = value; OnPropertyChanged("Codice"); }
        }
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }




    }
}
