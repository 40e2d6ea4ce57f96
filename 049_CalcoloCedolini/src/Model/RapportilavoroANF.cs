/*
 * Each scalar setter stores its value and then calls OnPropertyChanged with the property name. The
 * constructor creates an empty ListaValori, so the collection is ready to fill; replacing it
 * through the setter raises "ListaValori", while adding or removing items raises only the
 * ObservableCollection's own collection-changed events. IdRapportoLavoro, IdAziendaEnte and
 * IdAnagrafica are nullable, so an entry can exist without any of those links.
 */
using System.Collections.ObjectModel;
using Libreria;

namespace CalcoloCedolini.Model
{    
    /// <summary>
    /// Family allowance of an employment relationship for a range of months, with bridator payslip
    /// values in ListaValori.
    /// </summary>
    public class Rapportilavoroanf : ZENRELORModel
    {
        #region Dichiarazioni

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
        /// <summary>
        /// Created by the constructor; assigning null through ListaValori is allowed, and reads
        /// then return null.
        /// </summary>
        private ObservableCollection<Cedolinianf> listavalori;

        #endregion

        #region Proprieta

        public int Id
        {
            get { return id; }

            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public int? IdRapportoLavoro
        {
            get { return idrapportolavoro; }

            set
            {
                idrapportolavoro = value;
                OnPropertyChanged("IdRapportoLavoro");
            }
        }

        /// <summary>
        /// LunghezzaMax(16) is the only declared limit; the setter does not check the code's
        /// format.
        /// </summary>
        [LunghezzaMax(16)]
        public string CodiceFiscaleRichiedente
        {
            get { return codicefiscalerichiedente; }

            set
            {
                codicefiscalerichiedente = value;
                OnPropertyChanged("CodiceFiscaleRichiedente");
            }
        }

        /// <summary>
        /// MeseInizio and MeseFine are plain ints with no range or order check, so a start after
        /// the end is stored as given.
        /// </summary>
        public int MeseInizio
        {
            get { return meseinizio; }

            set
            {
                meseinizio = value;
                OnPropertyChanged("MeseInizio");
            }
        }

        public int MeseFine
        {
            get { return mesefine; }

            set
            {
                mesefine = value;
                OnPropertyChanged("MeseFine");
            }
        }

        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal Importo
        {
            get { return importo; }

            set
            {
                importo = value;
                OnPropertyChanged("Importo");
            }
        }

        public int? IdAziendaEnte
        {
            get { return idaziendaente; }

            set
            {
                idaziendaente = value;
                OnPropertyChanged("IdAziendaEnte");
            }
        }

        public int? IdAnagrafica
        {
            get { return idanagrafica; }

            set
            {
                idanagrafica = value;
                OnPropertyChanged("IdAnagrafica");
            }
        }

        /// <summary>
        /// Nullable flag: null, false and true are three distinct states, stored as given.
        /// </summary>
        public bool? swAnfAlRichiedente
        {
            get { return swanfalrichiedente; }

            set
            {
                swanfalrichiedente = value;
                OnPropertyChanged("swAnfAlRichiedente");
            }
        }

        /// <summary>
        /// ImportoDL79 is nullable while Importo is not, so only ImportoDL79 can be absent.
        /// </summary>
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? ImportoDL79
        {
            get { return importodl79; }

            set
            {
                importodl79 = value;
                OnPropertyChanged("ImportoDL79");
            }
        }

        public ObservableCollection<Cedolinianf> ListaValori
        {
            get { return listavalori; }

            set
            {
                listavalori = value;
                OnPropertyChanged("ListaValori");
            }
        }

        #endregion

        /// <summary>
        /// Creating the collection here lets callers add to ListaValori right away without a null
        /// check.
        /// </summary>
        public Rapportilavoroanf()
        {
            listavalori = new ObservableCollection<Cedolinianf>();
        }
    }
}
