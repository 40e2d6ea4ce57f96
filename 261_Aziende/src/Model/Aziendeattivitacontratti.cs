/*
 * Bindable link from an Aziendeattivita to a TAppoggio, with a swPredefinito flag on the link.
 */
using Libreria;
namespace Aziende.Model
    {
    public class Aziendeattivitacontratti:ZENRELORModel
        {
        int id;
        Aziendeattivita attivita;
        /// <summary>
        /// TAppoggio raises no notifications of its own. Editing its Codice or Descrizione does not
        /// raise Contratto's event; only assigning a different object does.
        /// </summary>
        TAppoggio contratto;
        /// <summary>
        /// Plain bool that defaults to false, so a new link is not swPredefinito until it is set.
        /// </summary>
        bool swpredefinito;

        public int Id
            {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
            }

        public Aziendeattivita Attivita
            {
            get { return attivita; }
            set { attivita = value; OnPropertyChanged("Attivita"); }
            }

        public TAppoggio Contratto
            {
            get { return contratto; }
            set { contratto = value; OnPropertyChanged("Contratto"); }
            }

        public bool swPredefinito
            {
            get { return swpredefinito; }
            set { swpredefinito = value; OnPropertyChanged("swPredefinito"); }
            }
        }
    }
