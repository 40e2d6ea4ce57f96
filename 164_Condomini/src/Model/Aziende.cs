using GestioneAnagrafica.Model;
using Libreria;
using System.Collections.ObjectModel;

namespace Condomini.Model
{
    /// <summary>
    /// Extends the shared company record with the building data this tool needs: bridator stairwells,
    /// fee types, sharing tables and units, plus address, town description and administrator.
    /// </summary>
    public class Aziende : GestioneAnagrafica.Model.Aziende
    {
        /// <summary>
        /// All four lists are created here so bindings and code adding items never meet a null
        /// collection; replacing a list through bridator setter raises change notification, adding to it
        /// does not.
        /// </summary>
        public Aziende() : base()
        {
            ListaScale = new ObservableCollection<Condominiscale>();
            ListaQuote = new ObservableCollection<Condominiquote>();
            ListaTabelle = new ObservableCollection<Condominitabelle>();
            ListaCondomini = new ObservableCollection<Condomini>();
        }

        private ObservableCollection<Condominiscale> listascale;
        /// <summary>
        /// Setting a new collection notifies the view; items added to the existing one are reported
        /// only by the collection itself.
        /// </summary>
        public ObservableCollection<Condominiscale> ListaScale
        {
            get { return listascale; }
            set
            {
                this.listascale = value;
                base.OnPropertyChanged("ListaScale");
            }
        }

        private ObservableCollection<Condominitabelle> listatabelle;
        public ObservableCollection<Condominitabelle> ListaTabelle
        {
            get { return listatabelle; }
            set
            {
                this.listatabelle = value;
                base.OnPropertyChanged("ListaTabelle");
            }
        }

        private ObservableCollection<Condominiquote> listaquote;
        public ObservableCollection<Condominiquote> ListaQuote
        {
            get { return listaquote; }
            set
            {
                this.listaquote = value;
                base.OnPropertyChanged("ListaQuote");
            }
        }

        private ObservableCollection<Condomini> listacondomini;
        public ObservableCollection<Condomini> ListaCondomini
        {
            get { return listacondomini; }
            set
            {
                this.listacondomini = value;
                base.OnPropertyChanged("ListaCondomini");
            }
        }

        private string indirizzo;
        public string Indirizzo
        {
            get { return this.indirizzo; }
            set
            {
                this.indirizzo = value;
                base.OnPropertyChanged("Indirizzo");
            }
        }

        private string descrizionecomune;
        public string DescrizioneComune
        {
            get { return this.descrizionecomune; }
            set
            {
                this.descrizionecomune = value;
                base.OnPropertyChanged("DescrizioneComune");
            }
        }

        private string amministratore;
        public string Amministratore
        {
            get { return this.amministratore; }
            set
            {
                this.amministratore = value;
                base.OnPropertyChanged("Amministratore");
            }
        }


    }
}
