/*
 * Bindable parameter set holding three year/month pairs (Da, A and Dm) with notifying setters, and
 * read-only yyyymm keys built from those pairs. It also holds a ListaMesi collection of
 * Rapportilavoroinfoagg rows and options such as Causale, CodiceRestituzione, Percentuale,
 * swTutti, Qualifica and IdAziendeAttivita. The constructor creates an empty ListaMesi, so callers
 * can add items at once.
 */
using Libreria;
using System.Collections.ObjectModel;

namespace RapportiLavoro.Model
{
    public class DatiRicalcoloINPS : ZENRELORModel
    {
        /// <summary>
        /// IdAziendaCorrente and IdRapportoCorrente are plain auto-properties and raise no change
        /// notification, unlike the members below.
        /// </summary>
        public int IdAziendaCorrente { get;  set; }
        public int IdRapportoCorrente { get; set; }

        private int meseda;

        public int MeseDa
        {
            get { return meseda; }
            set
            {
                meseda = value;
                OnPropertyChanged("MeseDa");
            }
        }

        private int annoda;

        public int AnnoDa
        {
            get { return annoda; }
            set
            {
                annoda = value;
                OnPropertyChanged("AnnoDa");
            }
        }

        private int mesea;

        public int MeseA
        {
            get { return mesea; }
            set
            {
                mesea = value;
                OnPropertyChanged("MeseA");
            }
        }

        private int annoa;

        public int AnnoA
        {
            get { return annoa; }
            set
            {
                annoa = value;
                OnPropertyChanged("AnnoA");
            }
        }

        /// <summary>
        /// Combines year and month into one sortable integer: AnnoDa 2023 and MeseDa 7 give 202307,
        /// so periods can be compared with &lt; and &gt;. The ordering holds only while months stay
        /// between 1 and 12. No notification is raised for this key when AnnoDa or MeseDa change.
        /// </summary>
        public int annomeseda
        {
            get
            {
                return AnnoDa * 100 + MeseDa;
            }
        }
        /// <summary>
        /// Uses the same encoding for the A pair: 2024 and 1 give 202401, which compares greater
        /// than 202312.
        /// </summary>
        public int annomesea
        {
            get
            {
                return AnnoA * 100 + MeseA;
            }
        }
        /// <summary>
        /// Uses the same encoding for the Dm pair; with both values unset it returns 0.
        /// </summary>
        public int annomesedm
        {
            get
            {
                return AnnoDm * 100 + MeseDm;
            }
        }

        private int mesedm;

        public int MeseDm
        {
            get { return mesedm; }
            set
            {
                mesedm = value;
                OnPropertyChanged("MeseDm");
            }
        }

        private int annodm;

        public int AnnoDm
        {
            get { return annodm; }
            set
            {
                annodm = value;
                OnPropertyChanged("AnnoDm");
            }
        }

        /// <summary>
        /// ListaMesi raises a notification only when the collection reference is replaced; adding
        /// or removing items is reported by the ObservableCollection's own CollectionChanged event.
        /// </summary>
        private ObservableCollection<Rapportilavoroinfoagg> listamesi;

        public ObservableCollection<Rapportilavoroinfoagg> ListaMesi
        {
            get { return listamesi; }
            set
            {
                listamesi = value;
                OnPropertyChanged("ListaMesi");
            }
        }

        private string causale;

        public string Causale
        {
            get { return causale; }
            set
            {
                causale = value;
                OnPropertyChanged("Causale");
            }
        }

        private string codicerestituzione;

        public string CodiceRestituzione
        {
            get { return codicerestituzione; }
            set
            {
                codicerestituzione = value;
                OnPropertyChanged("CodiceRestituzione");
            }
        }

        /// <summary>
        /// Percentuale is a plain decimal with no range check.
        /// </summary>
        private decimal percentuale;

        public decimal Percentuale
        {
            get { return percentuale; }
            set
            {
                percentuale = value;
                OnPropertyChanged("Percentuale");
            }
        }

        private bool swtutti;

        public bool swTutti
        {
            get { return swtutti; }
            set
            {
                swtutti = value;
                OnPropertyChanged("swTutti");
            }
        }

        private string qualifica;

        public string Qualifica
        {
            get { return qualifica; }
            set
            {
                qualifica = value;
                OnPropertyChanged("Qualifica");
            }
        }

        private int? idaziendeattivita;

        public int? IdAziendeAttivita
        {
            get { return idaziendeattivita; }
            set
            {
                idaziendeattivita = value;
                OnPropertyChanged("IdAziendeAttivita");
            }
        }


        /// <summary>
        /// Because ListaMesi starts empty, readers can enumerate it without a null check unless
        /// someone assigns null through the setter.
        /// </summary>
        public DatiRicalcoloINPS()
        {
            ListaMesi = new ObservableCollection<Rapportilavoroinfoagg>();
        }
    }
}
