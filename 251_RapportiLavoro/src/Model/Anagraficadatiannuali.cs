/*
 * Holds one set of yearly settings identified by IdAnagrafica and AnnoDecorrenza, as a bindable
 * model whose setters each store the value and raise a change notification. Most settings are
 * nullable flags or numbers, so null is kept apart from false or 0 and means that no value was
 * given. The two constructors differ in what the IDataErrorInfo indexer will accept. The
 * two-argument constructor fills both required fields, while the parameterless one leaves both at
 * 0, which the indexer reports as missing until they are assigned.
 */
using Libreria;
using static Libreria.clsStringhe;

namespace RapportiLavoro.Model
{
    public class Anagraficadatiannuali :  ZENRELORModel,System.ComponentModel.IDataErrorInfo
    {
        /// <summary>
        /// The year comes first and the IdAnagrafica value second. Both are int, so swapping the
        /// two arguments still compiles. The assignments go through the properties and raise
        /// PropertyChanged. Passing 0 for either argument still leaves that field flagged as
        /// missing.
        /// </summary>
        public Anagraficadatiannuali(int Annodecorrenza,int idanagrafe)
        {
            AnnoDecorrenza = Annodecorrenza;
            IdAnagrafica = idanagrafe;            
        }
        /// <summary>
        /// Leaves every field at its default: the ints are 0, and the nullable fields and strings
        /// are null. IdAnagrafica and AnnoDecorrenza must be assigned before the indexer stops
        /// reporting them.
        /// </summary>
        public Anagraficadatiannuali()
        {
        }

        int id;
        public int Id
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }
        int idanagrafica;
        public int IdAnagrafica
        {
            get => idanagrafica;
            set
            {
                idanagrafica = value;
                OnPropertyChanged(nameof(IdAnagrafica));
            }
        }
        /// <summary>
        /// The indexer does not check this id, so 0 is accepted here, unlike in Anagraficacarichi.
        /// </summary>
        int idfamiliare;
        public int IdFamiliare
        {
            get => idfamiliare;
            set
            {
                idfamiliare = value;
                OnPropertyChanged(nameof(IdFamiliare));
            }
        }
        string familiare;
        public string Familiare
        {
            get => familiare;
            set
            {
                familiare = value;
                OnPropertyChanged(nameof(Familiare));
            }
        }
        int annodecorrenza;
        public int AnnoDecorrenza
        {
            get => annodecorrenza;
            set
            {
                annodecorrenza = value;
                OnPropertyChanged(nameof(AnnoDecorrenza));
            }
        }
        bool? swdetrazionipermesi;
        public bool? swDetrazioniPerMesi
        {
            get => swdetrazionipermesi;
            set
            {
                swdetrazionipermesi = value;
                OnPropertyChanged(nameof(swDetrazioniPerMesi));
            }
        }
        decimal? alqfiscalefissa;
        /// <summary>
        /// The setter stores any decimal. CifreIntere(2) and CifreDecimali(2) only annotate the
        /// property and are not checked here.
        /// </summary>
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? AlqFiscaleFissa
        {
            get => alqfiscalefissa;
            set
            {
                alqfiscalefissa = value;
                OnPropertyChanged(nameof(AlqFiscaleFissa));
            }
        }
        bool? swalqfissaconguaglio;
        public bool? swAlqFissaConguaglio
        {
            get => swalqfissaconguaglio;
            set
            {
                swalqfissaconguaglio = value;
                OnPropertyChanged(nameof(swAlqFissaConguaglio));
            }
        }
        bool? swesclusioneanf;
        public bool? swEsclusioneAnf
        {
            get => swesclusioneanf;
            set
            {
                swesclusioneanf = value;
                OnPropertyChanged(nameof(swEsclusioneAnf));
            }
        }
        bool? swescldetrazionipersonali;
        public bool? swEsclDetrazioniPersonali
        {
            get => swescldetrazionipersonali;
            set
            {
                swescldetrazionipersonali = value;
                OnPropertyChanged(nameof(swEsclDetrazioniPersonali));
            }
        }
        /// <summary>
        /// A whole-number value with no decimal part. Null and 0 are different values for this
        /// property.
        /// </summary>
        int? altriredditidetrazioni;
        public int? AltriRedditiDetrazioni
        {
            get => altriredditidetrazioni;
            set
            {
                altriredditidetrazioni = value;
                OnPropertyChanged(nameof(AltriRedditiDetrazioni));
            }
        }
        bool? swdetrazionistagionali;
        public bool? swDetrazioniStagionali
        {
            get => swdetrazionistagionali;
            set
            {
                swdetrazionistagionali = value;
                OnPropertyChanged(nameof(swDetrazioniStagionali));
            }
        }
        bool? swanfconiuge;
        public bool? swAnfConiuge
        {
            get => swanfconiuge;
            set
            {
                swanfconiuge = value;
                OnPropertyChanged(nameof(swAnfConiuge));
            }
        }
        bool? swdetassazionepremi;
        public bool? swDetassazionePremi
        {
            get => swdetassazionepremi;
            set
            {
                swdetassazionepremi = value;
                OnPropertyChanged(nameof(swDetassazionePremi));
            }
        }
        bool? swescldetrazioneminima;
        public bool? swEsclDetrazioneMinima
        {
            get => swescldetrazioneminima;
            set
            {
                swescldetrazioneminima = value;
                OnPropertyChanged(nameof(swEsclDetrazioneMinima));
            }
        }
        string tipodetrazionemensile;
        /// <summary>
        /// The setter does not enforce LunghezzaMax(1), so a longer string is stored unchanged.
        /// </summary>
        [LunghezzaMax(1)]
        public string TipoDetrazioneMensile
        {
            get => tipodetrazionemensile;
            set
            {
                tipodetrazionemensile = value;
                OnPropertyChanged(nameof(TipoDetrazioneMensile));
            }
        }
        /// <summary>
        /// Like AltriRedditiDetrazioni, this is a nullable int, so null means that no figure was
        /// entered.
        /// </summary>
        int? redditopresunto;
        public int? RedditoPresunto
        {
            get => redditopresunto;
            set
            {
                redditopresunto = value;
                OnPropertyChanged(nameof(RedditoPresunto));
            }
        }
        bool? swescldetassazionepremi;
        public bool? swEsclDetassazionePremi
        {
            get => swescldetassazionepremi;
            set
            {
                swescldetassazionepremi = value;
                OnPropertyChanged(nameof(swEsclDetassazionePremi));
            }
        }
        bool? swdetrazionifamiglienumerose;
        public bool? swDetrazioniFamiglieNumerose
        {
            get => swdetrazionifamiglienumerose;
            set
            {
                swdetrazionifamiglienumerose = value;
                OnPropertyChanged(nameof(swDetrazioniFamiglieNumerose));
            }
        }

        bool? swescldetassazionemance;

        public bool? swEsclDetassazioneMance {
            get => swescldetassazionemance;
            set
            {
                swescldetassazionemance = value;
                OnPropertyChanged(nameof(swEsclDetassazioneMance));
            }
        }

        /// <summary>
        /// Returns null, so there is no object-level error and every message comes from the
        /// indexer.
        /// </summary>
        public string Error => null;

        public string this[string columnName]
        {
            get
            {
                // IsValid is recomputed on every lookup from both rules, not only from the rule
                // for the requested column. For example, asking for AnnoDecorrenza when only
                // IdAnagrafica is 0 returns null but still sets IsValid to false.
                IsValid = true;
                var obbligatorio = "Campo obbligatorio";
                string result = null;

                // Zero is treated as missing because both required fields are non-nullable ints
                // that start at 0.
                if (this.IdAnagrafica == 0)
                {
                    IsValid = false;
                    if (columnName == nameof(IdAnagrafica)) result = obbligatorio;
                }
                if (this.AnnoDecorrenza == 0)
                {
                    IsValid = false;
                    if (columnName == nameof(AnnoDecorrenza)) result = obbligatorio;
                }
                return result;
            }
        }
    }
}
