/*
 * Holds one AziendaAttivita record as a bindable model, where each property setter stores its
 * value and raises a change notification through the inherited OnPropertyChanged. Besides Id,
 * Codice, Descrizione and TipoPaghe, it carries a group of def-prefixed settings along with
 * IdRitenuteEnti and IdCentroCosto, which refer to other records by integer id. The class does not
 * implement IDataErrorInfo, so no field is marked as required and any field may stay null or at
 * its default.
 */
using Libreria;
using static Libreria.clsStringhe;

namespace RapportiLavoro.Model
{
    public class AziendaAttivita : ZENRELORModel
    {
        int id;
        public int Id{ get => id; set { id = value; OnPropertyChanged(nameof(Id)); } }

        /// <summary>
        /// Stored as a non-nullable byte, so only values from 0 to 255 fit and an unset code reads
        /// as 0.
        /// </summary>
        byte codice;
        public byte Codice { get => codice; set { codice = value; OnPropertyChanged(nameof(Codice)); } }

        string descrizione;
        public string Descrizione { get => descrizione; set { descrizione = value; OnPropertyChanged(nameof(Descrizione)); } }

        string tipopaghe;
        public string TipoPaghe { get => tipopaghe; set { tipopaghe = value; OnPropertyChanged(nameof(TipoPaghe)); } }

        /// <summary>
        /// A nullable byte that can hold 0 to 255 or null. CifreIntere(1) only annotates it. It
        /// notifies with a string literal instead of nameof, so renaming the property means
        /// updating that literal as well.
        /// </summary>
        byte? tipopresenze;
        [CifreIntere(1)]
        public byte? TipoPresenze { get => tipopresenze; set { tipopresenze = value; OnPropertyChanged("TipoPresenze"); } }
        string deftipostagionali;
        /// <summary>
        /// LunghezzaMax(1) is not enforced by the setter, so a longer string is stored unchanged.
        /// The same holds for every LunghezzaMax property in this class.
        /// </summary>
        [LunghezzaMax(1)]
        public string defTipoStagionali
        {
            get => deftipostagionali;
            set
            {
                deftipostagionali = value;
                OnPropertyChanged(nameof(defTipoStagionali));
            }
        }

        /// <summary>
        /// A nullable flag, so besides true and false there is a third, unset state held as null.
        /// </summary>
        bool? defswattesadocumentazioneanf;
        public bool? defswAttesaDocumentazioneAnf
        {
            get => defswattesadocumentazioneanf;
            set
            {
                defswattesadocumentazioneanf = value;
                OnPropertyChanged(nameof(defswAttesaDocumentazioneAnf));
            }
        }
        bool? defswdid;
        public bool? defswDID
        {
            get => defswdid;
            set
            {
                defswdid = value;
                OnPropertyChanged(nameof(defswDID));
            }
        }
        string deftipomaturazioneferie;
        [LunghezzaMax(1)]
        public string defTipoMaturazioneFerie
        {
            get => deftipomaturazioneferie;
            set
            {
                deftipomaturazioneferie = value;
                OnPropertyChanged(nameof(defTipoMaturazioneFerie));
            }
        }
        string deftipomaturazionepermessi;

        [LunghezzaMax(1)]
        public string defTipoMaturazionePermessi
        {
            get => deftipomaturazionepermessi;
            set
            {
                deftipomaturazionepermessi = value;
                OnPropertyChanged(nameof(defTipoMaturazionePermessi));
            }
        }

        string deftipolicenziamentouniemens;
        /// <summary>
        /// This string and defTipoSceltaTfr carry LunghezzaMax(2), while defTipologiaUnilav carries
        /// 7. None of these lengths is checked on assignment.
        /// </summary>
        [LunghezzaMax(2)]
        public string defTipoLicenziamentoUniemens
        {
            get => deftipolicenziamentouniemens;
            set
            {
                deftipolicenziamentouniemens = value;
                OnPropertyChanged(nameof(defTipoLicenziamentoUniemens));
            }
        }
        string deftiposceltatfr;
        [LunghezzaMax(2)]
        public string defTipoSceltaTfr
        {
            get => deftiposceltatfr;
            set
            {
                deftiposceltatfr = value;
                OnPropertyChanged(nameof(defTipoSceltaTfr));
            }
        }
        /// <summary>
        /// A nullable id reference where null means no linked record. Nothing here checks that a
        /// non-null value matches an existing record.
        /// </summary>
        int? defidstrutturavoci;
        public int? defIdStrutturaVoci
        {
            get => defidstrutturavoci;
            set
            {
                defidstrutturavoci = value;
                OnPropertyChanged(nameof(defIdStrutturaVoci));
            }
        }
        string deftiporetribuzione;
        [LunghezzaMax(1)]
        public string defTipoRetribuzione
        {
            get => deftiporetribuzione;
            set
            {
                deftiporetribuzione = value;
                OnPropertyChanged(nameof(defTipoRetribuzione));
            }
        }
        string deftipoorariosettimanale;
        [LunghezzaMax(1)]
        public string defTipoOrarioSettimanale
        {
            get => deftipoorariosettimanale;
            set
            {
                deftipoorariosettimanale = value;
                OnPropertyChanged(nameof(defTipoOrarioSettimanale));
            }
        }
        string deftipologiaunilav;
        [LunghezzaMax(7)]
        public string defTipologiaUnilav
        {
            get => deftipologiaunilav;
            set
            {
                deftipologiaunilav = value;
                OnPropertyChanged(nameof(defTipologiaUnilav));
            }
        }
        /// <summary>
        /// Like defIdStrutturaVoci, this is a nullable id reference that is stored without any
        /// check.
        /// </summary>
        int? defidintegrazione;
        public int? defIdIntegrazione
        {
            get => defidintegrazione;
            set
            {
                defidintegrazione = value;
                OnPropertyChanged(nameof(defIdIntegrazione));
            }
        }
        bool? defswesclusionebonusdl662014;
        public bool? defswEsclusioneBonusDL662014
        {
            get => defswesclusionebonusdl662014;
            set
            {
                defswesclusionebonusdl662014 = value;
                OnPropertyChanged(nameof(defswEsclusioneBonusDL662014));
            }

        }
        /// <summary>
        /// This id and IdCentroCosto have no def prefix but follow the same nullable, unchecked
        /// pattern as the other id references.
        /// </summary>
        int? idritenuteenti;
        public int? IdRitenuteEnti
        {
            get => idritenuteenti;
            set
            {
                idritenuteenti = value;
                OnPropertyChanged(nameof(IdRitenuteEnti));
            }

        }
        int? idcentrocosto;
        public int? IdCentroCosto
        {
            get => idcentrocosto;
            set
            {
                idcentrocosto = value;
                OnPropertyChanged(nameof(IdCentroCosto));
            }

        }
        bool? defswesclusionebonusfiscale;
        public bool? defswEsclusioneBonusFiscale
        {
            get => defswesclusionebonusfiscale;
            set
            {
                defswesclusionebonusfiscale = value;
                OnPropertyChanged(nameof(defswEsclusioneBonusFiscale));
            }
        }
    }
}
