/*
 * Wraps a Dipendente with a Selezionato flag so a list can mark employees. Both setters raise
 * OnPropertyChanged with their own property name.
 */
using Libreria;

namespace RapportiLavoro.Model
{
    public class DipendenteANF : ZENRELORModel
    {
        private bool selezionato;

        private Dipendente dipendente;

        public bool Selezionato
        {
            get { return selezionato; }
            set { selezionato = value; OnPropertyChanged("Selezionato"); }
        }

        public Dipendente Dipendente
        {
            get { return dipendente; }
            set { dipendente = value; OnPropertyChanged("Dipendente"); }
        }
    }
}
