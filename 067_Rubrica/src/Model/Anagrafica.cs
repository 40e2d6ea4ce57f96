/*
 * Extends the shared registry entry with a Selezionato flag that raises a change notification, so
 * a list can bind a tick box to each entry.
 */
using Libreria;
using Libreria.GestioneTabelle;
using GestioneAnagrafica.Model;

namespace Rubrica.Model
{
    public class Anagrafica : GestioneAnagrafica.Model.Anagrafica
    {
        private bool selezionato;
        public bool Selezionato
        {
            get { return selezionato; }
            set { selezionato = value; OnPropertyChanged("Selezionato"); }
        }

        public Anagrafica()
        {
        }
    }
}
