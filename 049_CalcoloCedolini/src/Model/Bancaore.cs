/*
 * Pairs an integer Id with a Descrizione text; the setter stores any string, and LunghezzaMax(40)
 * is the only limit declared on it.
 */
using Libreria;

namespace CalcoloCedolini.Model
{
    public class Bancaore : ZENRELORModel
    {
        private int id;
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

        [LunghezzaMax(40)]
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
