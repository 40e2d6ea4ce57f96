/*
 * Holds one StrutturaRicettiva as an id and a description, each setter calling OnPropertyChanged.
 * Unlike Risorse, it has no validation indexer.
 */
using Libreria;

namespace TableauRisorse.Model
{
    public class Strutturericettive : ZENRELORModel
    {

        private int id;
        private string? descrizione;


        public int Id
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        [LunghezzaMax(50)]
        public string? Descrizione
        {
            get => descrizione;
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

    }
}
