/*
 * Holds one record tied to IdRapportoLavoro: identifying strings, a start month and year, a
 * non-nullable ImportoComplessivo with NumeroRate, ImportoRata, RateOperate and ImportoOperato,
 * plus flags, a voce code and an optional IdRiferimento. Scalar values sit in private fields
 * behind properties whose setters store the value and then call the inherited OnPropertyChanged
 * with the property name. Related Cedoliniratei objects go in the Rate collection, which has no
 * backing field and is not filled here. No property computes or checks another.
 */
using Libreria;
using System.Collections.ObjectModel;


namespace CalcoloCedolini.Model

{
    /// <summary>
    /// Derives from ZENRELORModel for OnPropertyChanged. With no constructor, Rate stays null until
    /// a caller assigns a collection, so code that adds to it must create one first.
    /// </summary>
    public class Rapportilavororatei : ZENRELORModel


    {

        #region "properties"
        private int id;
        private int idrapportolavoro;
        private string pratica;
        private string descrizione;
        /// <summary>
        /// tipo, mesiapplicazione and situazione are strings tagged LunghezzaMax(1) further down,
        /// yet the fields accept any string or null.
        /// </summary>
        private string tipo;
        /// <summary>
        /// meseinizio and annoinizio are separate int? values; nothing keeps the month within 1
        /// through 12 or requires both to be set together.
        /// </summary>
        private int? meseinizio;
        private int? annoinizio;
        private string mesiapplicazione;
        private string situazione;
        /// <summary>
        /// importocomplessivo is the only non-nullable amount here and reads 0 when unset.
        /// NumeroRate, ImportoRata, RateOperate and ImportoOperato are not derived from it, so
        /// 1200.00 with 12 rate and an ImportoRata of 150.00 is stored without complaint.
        /// </summary>
        private decimal importocomplessivo;
        private int? numerorate;
        private decimal? importorata;
        private int? rateoperate;
        private decimal? importooperato;
        private int? vocecedolino;
        /// <summary>
        /// The sw flags are bool?, giving three states: true, false and null, with null kept
        /// distinct from false.
        /// </summary>
        private bool? swdetrazioneimponibilprinevane;
        private bool? swdetrazioneimponibilefiscale;
        private int? idriferimento;
        private decimal? percentualetfr;

        /// <summary>
        /// Auto-property with no OnPropertyChanged call, unlike the rest. Replacing the whole
        /// collection raises nothing through the base class, while adds and removes inside it are
        /// reported only by ObservableCollection's own CollectionChanged event.
        /// </summary>
        public ObservableCollection<Cedoliniratei> Rate { get; set; }

        /// <summary>
        /// Id
        /// </summary>
        public int Id
		{
			get { return id; }
			set 
			{ 
				id = value;
                OnPropertyChanged("Id");
			}
		}

        /// <summary>
        /// IdRapportoLavoro
        /// </summary>
        public int IdRapportoLavoro
		{
			get { return idrapportolavoro; }
			set 
			{ 
				idrapportolavoro = value;
                OnPropertyChanged("IdRapportoLavoro");
			}
		}

		/// <summary>
		/// LunghezzaMax(10) here and LunghezzaMax(40) on Descrizione are metadata only; the setters
		/// keep longer strings as they are.
		/// </summary>
		[Libreria.LunghezzaMax(10)]
        /// <summary>
        /// Pratica
        /// </summary>
        public string Pratica
		{
			get { return pratica; }
			set 
			{ 
				pratica = value;
                OnPropertyChanged("Pratica");
			}
		}

		[Libreria.LunghezzaMax(40)]
        /// <summary>
        /// Descrizione
        /// </summary>
        public string Descrizione
		{
			get { return descrizione; }
			set 
			{ 
				descrizione = value;
                OnPropertyChanged("Descrizione");
			}
		}

		/// <summary>
		/// The setter does not trim, so a caller can still store an empty string or one longer than
		/// the single character the attribute names.
		/// </summary>
		[Libreria.LunghezzaMax(1)]
        /// <summary>
        /// Tipo
        /// </summary>
        public string Tipo
		{
			get { return tipo; }
			set 
			{ 
				tipo = value;
                OnPropertyChanged("Tipo");
			}
		}

        /// <summary>
        /// MeseInizio
        /// </summary>
        public int? MeseInizio
		{
			get { return meseinizio; }
			set 
			{ 
				meseinizio = value;
                OnPropertyChanged("MeseInizio");
			}
		}

        /// <summary>
        /// AnnoInizio
        /// </summary>
        public int? AnnoInizio
		{
			get { return annoinizio; }
			set 
			{ 
				annoinizio = value;
                OnPropertyChanged("AnnoInizio");
			}
		}

		[Libreria.LunghezzaMax(1)]
        /// <summary>
        /// MesiApplicazione
        /// </summary>
        public string MesiApplicazione
		{
			get { return mesiapplicazione; }
			set 
			{ 
				mesiapplicazione = value;
                OnPropertyChanged("MesiApplicazione");
			}
		}

		[Libreria.LunghezzaMax(1)]
        /// <summary>
        /// Situazione
        /// </summary>
        public string Situazione
		{
			get { return situazione; }
			set 
			{ 
				situazione = value;
                OnPropertyChanged("Situazione");
			}
		}

		[Libreria.CifreIntere(6)]
		[Libreria.CifreDecimali(2)]
        /// <summary>
        /// ImportoComplessivo
        /// </summary>
        public decimal ImportoComplessivo
		{
			get { return importocomplessivo; }
			set 
			{ 
				importocomplessivo = value;
                OnPropertyChanged("ImportoComplessivo");
			}
		}

        /// <summary>
        /// NumeroRate
        /// </summary>
        public int? NumeroRate
		{
			get { return numerorate; }
			set 
			{ 
				numerorate = value;
                OnPropertyChanged("NumeroRate");
			}
		}

		/// <summary>
		/// ImportoRata is tagged CifreIntere(4), while ImportoComplessivo and ImportoOperato are
		/// tagged 6; none of these figures is enforced by the setters.
		/// </summary>
		[Libreria.CifreIntere(4)]
		[Libreria.CifreDecimali(2)]
        /// <summary>
        /// ImportoRata
        /// </summary>
        public decimal? ImportoRata
		{
			get { return importorata; }
			set 
			{ 
				importorata = value;
                OnPropertyChanged("ImportoRata");
			}
		}

        /// <summary>
        /// RateOperate
        /// </summary>
        public int? RateOperate
		{
			// RateOperate is independent of NumeroRate, so a value above it, or a negative one, is
			// kept.
			get { return rateoperate; }
			set 
			{ 
				rateoperate = value;
                OnPropertyChanged("RateOperate");
			}
		}

		[Libreria.CifreIntere(6)]
		[Libreria.CifreDecimali(2)]
        /// <summary>
        /// ImportoOperato
        /// </summary>
        public decimal? ImportoOperato
		{
			get { return importooperato; }
			set 
			{ 
				importooperato = value;
                OnPropertyChanged("ImportoOperato");
			}
		}

        /// <summary>
        /// VoceCedolino
        /// </summary>
        public int? VoceCedolino
		{
			get { return vocecedolino; }
			set 
			{ 
				vocecedolino = value;
                OnPropertyChanged("VoceCedolino");
			}
		}

        /// <summary>
        /// swDetrazioneImponibilprineVane
        /// </summary>
        public bool? swDetrazioneImponibilprineVane
		{
			get { return swdetrazioneimponibilprinevane; }
			set 
			{ 
				swdetrazioneimponibilprinevane = value;
                OnPropertyChanged("swDetrazioneImponibilprineVane");
			}
		}

        /// <summary>
        /// swDetrazioneImponibileFiscale
        /// </summary>
        public bool? swDetrazioneImponibileFiscale
		{
			get { return swdetrazioneimponibilefiscale; }
			set 
			{ 
				swdetrazioneimponibilefiscale = value;
                OnPropertyChanged("swDetrazioneImponibileFiscale");
			}
		}

        /// <summary>
        /// IdRiferimento
        /// </summary>
        public int? IdRiferimento
		{
			get { return idriferimento; }
			set 
			{ 
				idriferimento = value;
                OnPropertyChanged("IdRiferimento");
			}
		}

        /// <summary>
        /// PercentualeTFR
        /// </summary>
        public decimal? PercentualeTFR
		{
			// PercentualeTFR has no digit attributes and no range check, so a value such as 150 or
			// -5 is stored as given.
			get { return percentualetfr; }
			set 
			{ 
				percentualetfr = value;
                OnPropertyChanged("PercentualeTFR");
			}
		}



        #endregion
    }
}
