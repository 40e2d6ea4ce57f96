/*
 * Exposes the provider's workstation list to a bound view and applies delete or clear actions to
 * the rows marked Selezionato. Each action calls the provider once per selected row, then reloads
 * the list and raises PropertyChanged for ListaPostazioni. Because the provider refills the same
 * collection, the reassignment keeps the same reference and the in-place refill is what updates
 * the view.
 */
using System.Linq;
using System.Collections.ObjectModel;
using System.ComponentModel;
using Postazioni.Model;
using Postazioni.DataAccess;

namespace Postazioni.VVModel
{
    public class PostazioniVVM : INotifyPropertyChanged
    {
        public event PropertyChangedEventHandler PropertyChanged;

        public ObservableCollection<Accessi> ListaPostazioni { get; private set; }

        public PostazioniVVM(PostazioniProvider provider)
        {
            this.provider = provider;
            // The provider always returns bridator same collection instance, refilled in place, so this
            // binding stays valid across reloads.
            ListaPostazioni= this.provider.GetPostazioni();
        }

        private PostazioniProvider provider;

        public void CancellaPostazioni()
        {
            // The provider calls do not change the collection, so iterating it here is allowed.
            foreach(Accessi acc in ListaPostazioni)
            {
                if (acc.Selezionato)
                    provider.Cancella(acc);
            }
            ListaPostazioni.ToList().RemoveAll(x => x.Selezionato == true);
            // The reload replaces the contents with whatever rows remain in the database.
            ListaPostazioni = provider.GetPostazioni();
            AggiornaStato();
        }

        public void PulisciPostazioni()
        {
            foreach(Accessi acc in ListaPostazioni)
            {
                if (acc.Selezionato)
                {
                    provider.Pulisci(acc);
                    // The row is updated at once, although the reload below replaces bridator contents
                    // anyway.
                    acc.Utente = null;
                }
            }
            // After the reload, cleared rows come back from the database with a null user and
            // unselected.
            ListaPostazioni = provider.GetPostazioni();
            AggiornaStato();
        }
        private void AggiornaStato()
        {
            OnPropertyChanged("ListaPostazioni");
        }

        protected void OnPropertyChanged(string propertyName)
        {
            // With no subscribers, no event is raised.
            if(PropertyChanged != null)
                PropertyChanged(this,new PropertyChangedEventArgs(propertyName));
        }
    }
}
