/*
 * Holds one summary row of statistics: a code and description, counters for arrivals, departures,
 * presences and occupied rooms, and the DatiIndividualiIstat records kept in Lista. Setters store
 * the value and call OnPropertyChanged with the property name. Nothing here derives the counters
 * from Lista, so they must be set separately.
 */
namespace IstatHotel.Model
{
    using Libreria;
    using System.Collections.ObjectModel;

    public class DatiIstat : ZENRELORModel
    {
        private string codice;
        private string descrizione;
        private int arrivi;
        private int partenze;
        private int presenze;
        private int camereoccupate;
        private ObservableCollection<DatiIndividualiIstat> lista;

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

        public int Arrivi {
            get { return arrivi; }
            set { arrivi = value; OnPropertyChanged("Arrivi"); }
        }

        public int Partenze
        {
            get { return partenze; }
            set { partenze = value; OnPropertyChanged("Partenze"); }
        }

        public int Presenze
        {
            get { return presenze; }
            set { presenze = value; OnPropertyChanged("Presenze"); }
        }

        public int CamereOccupate
        {
            get { return camereoccupate; }
            set { camereoccupate = value; OnPropertyChanged("CamereOccupate"); }
        }

        /// <summary>
        /// This auto-property calls no OnPropertyChanged, unlike the other properties of this
        /// class.
        /// </summary>
        public bool Verificato { get; set; }
        
        public ObservableCollection<DatiIndividualiIstat> Lista
        {
            get { return lista; }
            set { lista = value; OnPropertyChanged("Lista"); }
        }

        public DatiIstat()
        {
            // Lista is assigned through the property, so OnPropertyChanged("Lista") runs during
            // construction and Lista starts empty rather than null.
            Lista = new ObservableCollection<DatiIndividualiIstat>();
        }
    }
}
