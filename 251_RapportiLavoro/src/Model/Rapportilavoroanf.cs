/*
 * Bindable record with the requester's tax code, a start and an end month, an amount and an
 * optional second amount, a flag, and optional links to a work relationship, a company entity and
 * a registry entry. Each setter stores the value and then raises OnPropertyChanged with its own
 * name. The Cedolinianf collection is created empty at construction, so items can be added at
 * once.
 */
using System.Collections.ObjectModel;
using Libreria;

namespace RapportiLavoro.Model
{
    /// <summary>
    /// A family allowance request for a requester over a span of months, holding bridator payslip
    /// instalments in ListaValori.
    /// </summary>
    public class Rapportilavoroanf : ZENRELORModel
    {
        private int id;

        private int? idrapportolavoro;

        private string codicefiscalerichiedente;

        private int meseinizio;

        private int mesefine;

        private decimal importo;

        private int? idaziendaente;

        private int? idanagrafica;

        private bool? swanfalrichiedente;

        private decimal? importodl79;

        private ObservableCollection<Cedolinianf> listavalori;

        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        public int? IdRapportoLavoro
        {
            get { return idrapportolavoro; }
            set { idrapportolavoro = value; OnPropertyChanged("IdRapportoLavoro"); }
        }

        /// <summary>
        /// LunghezzaMax(16) matches the sixteen characters of an Italian codice fiscale. The setter
        /// itself stores a string of any length.
        /// </summary>
        [LunghezzaMax(16)]
        public string CodiceFiscaleRichiedente
        {
            get { return codicefiscalerichiedente; }
            set { codicefiscalerichiedente = value; OnPropertyChanged("CodiceFiscaleRichiedente"); }
        }

        /// <summary>
        /// MeseInizio and MeseFine are plain ints, with no check that the start comes before the
        /// end. Nothing in this class ties them to the Mese values of the items in ListaValori.
        /// </summary>
        public int MeseInizio
        {
            get { return meseinizio; }
            set { meseinizio = value; OnPropertyChanged("MeseInizio"); }
        }

        public int MeseFine
        {
            get { return mesefine; }
            set { mesefine = value; OnPropertyChanged("MeseFine"); }
        }

        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal Importo
        {
            get { return importo; }
            set { importo = value; OnPropertyChanged("Importo"); }
        }

        public int? IdAziendaEnte
        {
            get { return idaziendaente; }
            set { idaziendaente = value; OnPropertyChanged("IdAziendaEnte"); }
        }

        public int? IdAnagrafica
        {
            get { return idanagrafica; }
            set { idanagrafica = value; OnPropertyChanged("IdAnagrafica"); }
        }

        public bool? swAnfAlRichiedente
        {
            get { return swanfalrichiedente; }
            set { swanfalrichiedente = value; OnPropertyChanged("swAnfAlRichiedente"); }
        }

        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? ImportoDL79
        {
            get { return importodl79; }
            set { importodl79 = value; OnPropertyChanged("ImportoDL79"); }
        }

        /// <summary>
        /// Because the collection is created here, ListaValori is non-null after construction.
        /// Assigning null through the setter is still allowed, and later adds would then throw.
        /// </summary>
        public Rapportilavoroanf()
        {
            listavalori = new ObservableCollection<Cedolinianf>();
        }

        /// <summary>
        /// Replacing the collection raises ListaValori. Adds and removes inside it raise only the
        /// collection's own events.
        /// </summary>
        public ObservableCollection<Cedolinianf> ListaValori
        {
            get { return listavalori; }
            set { listavalori = value; OnPropertyChanged("ListaValori"); }
        }
    }
}
