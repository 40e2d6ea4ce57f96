/*
 * Holds a Camerieri entry as a nullable Id and a Descrizione, each setter storing the value and
 * calling OnPropertyChanged; GestionePuntiAddebito keeps one as its Cameriere.
 */
using Libreria;

namespace GestionePuntiAddebito.Model
{
    public class Camerieri : ZENRELORModel
    {
        private int? id;
        private string descrizione;
        public int? Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }
    }
}
