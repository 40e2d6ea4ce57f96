/*
 * Wraps a category for the merge dialog. The constructor copies an existing category's properties
 * into a new instance and adds a Selezionato tick that starts false.
 */
using Libreria;

namespace GruppiMerceologici.Model
{
    public class GruppiMerceologiciAccorpabili : GruppiMerceologici
    {
        bool selezionato;
        public bool Selezionato
        {
            get { return selezionato; }
            set
            {
                selezionato = value;
                OnPropertyChanged("Selezionato");
            }
        }

        public GruppiMerceologiciAccorpabili(GruppiMerceologici elemento)
        {
            GestioneDB.CopiaProprieta(elemento, this);
            Selezionato = false;
        }
    }
}
