/*
 * Extends the base company model with the lists and display strings that the movements module
 * needs for one condominium: stairways, tables, shares and owners, plus address, municipality
 * description and administrator. Each setter stores the value and then calls the inherited
 * OnPropertyChanged with the property name, so WPF bindings refresh when a whole list or string is
 * replaced. Changes inside a list are reported by ObservableCollection itself. The constructor
 * starts all four lists empty, so a new instance hands out no null list unless a setter later
 * assigns one.
 */
using System.Collections.ObjectModel;

namespace CondominiMovimenti.Model
{
    /// <summary>
    /// Condominium as seen by this module: the base company data plus bridator stairways, tables,
    /// shares, owners and display fields.
    /// </summary>
    public class Aziende : GestioneAnagrafica.Model.Aziende
    {
        /// <summary>
        /// Backing fields for the properties below; each property setter is the only place in this
        /// class that writes them.
        /// </summary>
        private ObservableCollection<Condominiscale> listascale;
        private ObservableCollection<Condominitabelle> listatabelle;
        private ObservableCollection<Condominiquote> listaquote;
        private ObservableCollection<Condomini> listacondomini;
        private string indirizzo;
        private string descrizionecomune;
        private string amministratore;

        /// <summary>
        /// Uses the property setters rather than the fields, so the change notifications are raised
        /// even during construction.
        /// </summary>
        public Aziende()
        {
            ListaScale = new ObservableCollection<Condominiscale>();
            ListaQuote = new ObservableCollection<Condominiquote>();
            ListaTabelle = new ObservableCollection<Condominitabelle>();
            ListaCondomini = new ObservableCollection<Condomini>();
        }

        public ObservableCollection<Condominiscale> ListaScale
        {
            get
            {
                return listascale;
            }
            set
            {
                listascale = value;

                OnPropertyChanged("ListaScale");
            }
        }
        public ObservableCollection<Condominitabelle> ListaTabelle
        {
            get
            {
                return listatabelle;
            }
            set
            {
                listatabelle = value;

                OnPropertyChanged("ListaTabelle");
            }
        }
        public ObservableCollection<Condominiquote> ListaQuote
        {
            get
            {
                return listaquote;
            }
            set
            {
                listaquote = value;

                OnPropertyChanged("ListaQuote");
            }
        }
        /// <summary>
        /// WPFDettaglioMP looks up the chosen owner here by Id and copies Interno, Scala and the
        /// owner name into a detail row, so this list must contain that Id or First throws.
        /// </summary>
        public ObservableCollection<Condomini> ListaCondomini
        {
            get
            {
                return listacondomini;
            }
            set
            {
                listacondomini = value;

                OnPropertyChanged("ListaCondomini");
            }
        }
        /// <summary>
        /// The three strings below are display fields with no validation here; null is stored as
        /// given.
        /// </summary>
        public string Indirizzo
        {
            get
            {
                return indirizzo;
            }
            set
            {
                indirizzo = value;

                OnPropertyChanged("Indirizzo");
            }
        }
        public string DescrizioneComune
        {
            get
            {
                return descrizionecomune;
            }
            set
            {
                descrizionecomune = value;

                OnPropertyChanged("DescrizioneComune");
            }
        }
        public string Amministratore
        {
            get
            {
                return amministratore;
            }
            set
            {
                amministratore = value;

                OnPropertyChanged("Amministratore");
            }
        }
    }
}
