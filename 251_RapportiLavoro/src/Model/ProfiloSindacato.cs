/*
 * Pairs an integer Id with a Descrizione string; each setter stores the value and passes the
 * property's own name to the inherited OnPropertyChanged, with no validation, so 0 or null are
 * kept.
 */
using Libreria;

namespace RapportiLavoro.Model
{
    public class ProfiloSindacato : ZENRELORModel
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
