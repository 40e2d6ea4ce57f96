/*
 * Holds an editable record made of a code, a description, a type id, twelve numbered pairs of day
 * count and percentage, two numbered groups of day and month values and some charges, plus a small
 * code/description type used by one of them. Each public property writes its private field and
 * then calls the base class's OnPropertyChanged with its own name, so bound controls refresh on
 * every edit. The IDataErrorInfo indexer answers per-field error queries and, on every call,
 * recomputes the base IsValid flag from four required fields. The view-model reads that flag to
 * decide whether saving is enabled. The constructor seeds defaults, so a new record starts with a
 * type id and two one-letter options set but with no code or description.
 */
#define TraceChiamate
using Libreria;
using System.ComponentModel;

namespace CondizioniPagamento.Model
{
    /// <summary>
    /// Derives from ZENRELORModel, which supplies OnPropertyChanged and the IsValid flag that the
    /// indexer below writes.
    /// </summary>
    public class CondizioniPagamento : ZENRELORModel,IDataErrorInfo
    {
        #region Proprietà
        /// <summary>
        /// Nothing in this class reads these attributes, so any limit they carry is applied
        /// wherever they are inspected, not here.
        /// </summary>
        [LunghezzaMax(10)]
        public string Codice { get { return codice; } set { codice = value; OnPropertyChanged("Codice"); } }
        [LunghezzaMax(50)]
        public string Descrizione { get { return descrizione; } set { descrizione = value; OnPropertyChanged("Descrizione"); } }
        /// <summary>
        /// Zero counts as "not set": the indexer treats 0 as a missing value, so a record whose
        /// type id is 0 can never become valid.
        /// </summary>
        public int IdTabTipoPagamento { get { return idtabtipopagamento; } set{ idtabtipopagamento = value; OnPropertyChanged("IdTabTipoPagamento"); }}
        /// <summary>
        /// A one-letter code that the constructor sets to "F"; an empty value fails the
        /// required-field check.
        /// </summary>
        [LunghezzaMax(1)]
        public string InizioScadenza { get { return inizioscadenza; } set{inizioscadenza= value;OnPropertyChanged("InizioScadenza"); } }
        /// <summary>
        /// First of twelve day/percentage slots numbered 01 to 12; all are nullable, so an unused
        /// slot is left null, and none of them take part in the validation below.
        /// </summary>
        public short? GiorniScadenza01 { get { return giorniscadenza01; } set { giorniscadenza01 = value; OnPropertyChanged("GiorniScadenza01"); } }
        /// <summary>
        /// The percentage can be absent; every slot from 01 to 12 carries the same pair of
        /// attributes.
        /// </summary>
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? PercentualeScadenza01 { get { return percentualescadenza01; } set { percentualescadenza01 = value; OnPropertyChanged("PercentualeScadenza01"); } }
        public short? GiorniScadenza02 { get { return giorniscadenza02; } set { giorniscadenza02 = value; OnPropertyChanged("GiorniScadenza02"); } }
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? PercentualeScadenza02 { get { return percentualescadenza02; } set { percentualescadenza02 = value; OnPropertyChanged("PercentualeScadenza02"); } }
        public short? GiorniScadenza03 { get { return giorniscadenza03; } set { giorniscadenza03 = value; OnPropertyChanged("GiorniScadenza03"); } }
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? PercentualeScadenza03 { get { return percentualescadenza03; } set { percentualescadenza03 = value; OnPropertyChanged("PercentualeScadenza03"); } }
        public short? GiorniScadenza04 { get { return giorniscadenza04; } set { giorniscadenza04 = value; OnPropertyChanged("GiorniScadenza04"); } }
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? PercentualeScadenza04 { get { return percentualescadenza04; } set { percentualescadenza04 = value; OnPropertyChanged("PercentualeScadenza04"); } }
        public short? GiorniScadenza05 { get { return giorniscadenza05; } set { giorniscadenza05 = value; OnPropertyChanged("GiorniScadenza05"); } }
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? PercentualeScadenza05 { get { return percentualescadenza05; } set { percentualescadenza05 = value; OnPropertyChanged("PercentualeScadenza05"); } }
        public short? GiorniScadenza06 { get { return giorniscadenza06; } set { giorniscadenza06 = value; OnPropertyChanged("GiorniScadenza06"); } }
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? PercentualeScadenza06 { get { return percentualescadenza06; } set { percentualescadenza06 = value; OnPropertyChanged("PercentualeScadenza06"); } }
        public short? GiorniScadenza07 { get { return giorniscadenza07; } set { giorniscadenza07 = value; OnPropertyChanged("GiorniScadenza07"); } }
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? PercentualeScadenza07 { get { return percentualescadenza07; } set { percentualescadenza07 = value; OnPropertyChanged("PercentualeScadenza07"); } }
        public short? GiorniScadenza08 { get { return giorniscadenza08; } set { giorniscadenza08 = value; OnPropertyChanged("GiorniScadenza08"); } }
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? PercentualeScadenza08 { get { return percentualescadenza08; } set { percentualescadenza08 = value; OnPropertyChanged("PercentualeScadenza08"); } }
        public short? GiorniScadenza09 { get { return giorniscadenza09; } set { giorniscadenza09 = value; OnPropertyChanged("GiorniScadenza09"); } }
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? PercentualeScadenza09 { get { return percentualescadenza09; } set { percentualescadenza09 = value; OnPropertyChanged("PercentualeScadenza09"); } }
        public short? GiorniScadenza10 { get { return giorniscadenza10; } set { giorniscadenza10 = value; OnPropertyChanged("GiorniScadenza10"); } }
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? PercentualeScadenza10 { get { return percentualescadenza10; } set { percentualescadenza10 = value; OnPropertyChanged("PercentualeScadenza10"); } }
        public short? GiorniScadenza11 { get { return giorniscadenza11; } set { giorniscadenza11 = value; OnPropertyChanged("GiorniScadenza11"); } }
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? PercentualeScadenza11 { get { return percentualescadenza11; } set { percentualescadenza11 = value; OnPropertyChanged("PercentualeScadenza11"); } }
        public short? GiorniScadenza12 { get { return giorniscadenza12; } set { giorniscadenza12 = value; OnPropertyChanged("GiorniScadenza12"); } }
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? PercentualeScadenza12 { get { return percentualescadenza12; } set { percentualescadenza12 = value; OnPropertyChanged("PercentualeScadenza12"); } }
        /// <summary>
        /// The byte? values in this block accept 0 to 255 when set; this class applies no narrower
        /// range.
        /// </summary>
        public byte? GiornoFisso { get { return giornofisso; } set { giornofisso = value; OnPropertyChanged("GiornoFisso"); } }
        [LunghezzaMax(1)]
        public string IvaPrimaRata { get { return ivaprimarata; } set { ivaprimarata = value; OnPropertyChanged("IvaPrimaRata"); } }
        [LunghezzaMax(1)]
        public string InizioScadenzaIva { get { return inizioscadenzaiva; } set { inizioscadenzaiva = value; OnPropertyChanged("InizioScadenzaIva"); } }
        public byte? GiornoScadenzaIva { get { return giornoscadenzaiva; } set { giornoscadenzaiva = value; OnPropertyChanged("GiornoScadenzaIva"); } }
        /// <summary>
        /// These three are checked together by the view-model before saving. When RateFisse holds a
        /// non-zero value, both PrimaRataFissa and RataFissaOgni must be non-null and non-zero, or
        /// saving stays disabled. For example, RateFisse 4, PrimaRataFissa 1 and RataFissaOgni 0
        /// block saving.
        /// </summary>
        public byte? RateFisse { get { return ratefisse; } set { ratefisse = value; OnPropertyChanged("RateFisse"); } }
        public byte? PrimaRataFissa { get { return primaratafissa; } set { primaratafissa = value; OnPropertyChanged("PrimaRataFissa"); } }
        public byte? RataFissaOgni { get { return ratafissaogni; } set { ratafissaogni = value; OnPropertyChanged("RataFissaOgni"); } }
        /// <summary>
        /// Two numbered groups, 01 and 02, each with six values: a "from" day and month, a "to" day
        /// and month, and a replacement day and month. They are stored independently, and nothing
        /// here checks that a day fits its month.
        /// </summary>
        public byte? GiornoSostituitoDal01 { get { return giornosostituitodal01; } set { giornosostituitodal01 = value; OnPropertyChanged("GiornoSostituitoDal01"); } }
        public byte? MeseSostituitoDal01 { get { return mesesostituitodal01; } set { mesesostituitodal01 = value; OnPropertyChanged("MeseSostituitoDal01"); } }
        public byte? GiornoSostituitoAl01 { get { return giornosostituitoal01; } set { giornosostituitoal01 = value; OnPropertyChanged("GiornoSostituitoAl01"); } }
        public byte? MeseSostituitoAl01 { get { return mesesostituitoal01; } set { mesesostituitoal01 = value; OnPropertyChanged("MeseSostituitoAl01"); } }
        public byte? GiornoSostitutivo01 { get { return giornosostitutivo01; } set { giornosostitutivo01 = value; OnPropertyChanged("GiornoSostitutivo01"); } }
        public byte? MeseSostitutivo01 { get { return mesesostitutivo01; } set { mesesostitutivo01 = value; OnPropertyChanged("MeseSostitutivo01"); } }
        public byte? GiornoSostituitoDal02 { get { return giornosostituitodal02; } set { giornosostituitodal02 = value; OnPropertyChanged("GiornoSostituitoDal02"); } }
        public byte? MeseSostituitoDal02 { get { return mesesostituitodal02; } set { mesesostituitodal02 = value; OnPropertyChanged("MeseSostituitoDal02"); } }
        public byte? GiornoSostituitoAl02 { get { return giornosostituitoal02; } set { giornosostituitoal02 = value; OnPropertyChanged("GiornoSostituitoAl02"); } }
        public byte? MeseSostituitoAl02 { get { return mesesostituitoal02; } set { mesesostituitoal02 = value; OnPropertyChanged("MeseSostituitoAl02"); } }
        public byte? GiornoSostitutivo02 { get { return giornosostitutivo02; } set { giornosostitutivo02 = value; OnPropertyChanged("GiornoSostitutivo02"); } }
        public byte? MeseSostitutivo02 { get { return mesesostitutivo02; } set { mesesostitutivo02 = value; OnPropertyChanged("MeseSostitutivo02"); } }
        /// <summary>
        /// Two optional amounts with the same digit attributes; null means nothing was entered,
        /// which differs from 0.
        /// </summary>
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? SpeseFisse { get { return spesefisse; } set { spesefisse = value; OnPropertyChanged("SpeseFisse"); } }
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? SpeseIncasso { get { return speseincasso; } set { speseincasso = value; OnPropertyChanged("SpeseIncasso"); } }
        /// <summary>
        /// Holds a whole Codiciiva object (code plus description) rather than a code string; the
        /// view-model offers the candidates as ListaCodiciIva.
        /// </summary>
        [LunghezzaMax(10)]
        public Codiciiva? CodiceIvaIncasso { get { return codiceivaincasso; } set { codiceivaincasso = value; OnPropertyChanged("CodiceIvaIncasso"); } }
        [LunghezzaMax(10)]
        public string FETipoPagamento { get { return fetipopagamento; } set { fetipopagamento = value; OnPropertyChanged("FETipoPagamento"); } }
        #endregion
        /// <summary>
        /// Backing fields; in the shown code only the setters above write them, so assigning one
        /// directly would skip the change notification.
        /// </summary>
        private string codice;
        private string descrizione;
        /// <summary>
        /// Starts at 0, which the indexer treats as missing, but the constructor replaces it at
        /// once.
        /// </summary>
        private int idtabtipopagamento = 0;
        private string inizioscadenza;
        private short? giorniscadenza01;
        private decimal? percentualescadenza01;
        private short? giorniscadenza02;
        private decimal? percentualescadenza02;
        private short? giorniscadenza03;
        private decimal? percentualescadenza03;
        private short? giorniscadenza04;
        private decimal? percentualescadenza04;
        private short? giorniscadenza05;
        private decimal? percentualescadenza05;
        private short? giorniscadenza06;
        private decimal? percentualescadenza06;
        private short? giorniscadenza07;
        private decimal? percentualescadenza07;
        private short? giorniscadenza08;
        private decimal? percentualescadenza08;
        private short? giorniscadenza09;
        private decimal? percentualescadenza09;
        private short? giorniscadenza10;
        private decimal? percentualescadenza10;
        private short? giorniscadenza11;
        private decimal? percentualescadenza11;
        private short? giorniscadenza12;
        private decimal? percentualescadenza12;
        private byte? giornofisso;
        private string ivaprimarata;
        private string inizioscadenzaiva;
        private byte? giornoscadenzaiva;
        private byte? ratefisse;
        private byte? primaratafissa;
        private byte? ratafissaogni;
        private byte? giornosostituitodal01;
        private byte? mesesostituitodal01;
        private byte? giornosostituitoal01;
        private byte? mesesostituitoal01;
        private byte? giornosostitutivo01;
        private byte? mesesostitutivo01;
        private byte? giornosostituitodal02;
        private byte? mesesostituitodal02;
        private byte? giornosostituitoal02;
        private byte? mesesostituitoal02;
        private byte? giornosostitutivo02;
        private byte? mesesostitutivo02;
        private decimal? spesefisse;
        private decimal? speseincasso;
        private Codiciiva? codiceivaincasso;
        private string? fetipopagamento;
        #region Check proprietà
        /// <summary>
        /// Always null: there is no record-level message, only the per-field ones from the indexer.
        /// </summary>
        public string Error { get { return null; } }
        /// <summary>
        /// Called by the binding system with a property name. It returns "Campo obbligatorio" when
        /// that property is one of the four required fields and is empty; otherwise it returns
        /// null.
        /// </summary>
        public string  this[string columnName]
        {
            get 
            {
                // IsValid is reset first and then cleared by any failing check, so after every
                // query it describes the whole record, whatever column was asked for. Example:
                // asking about "Descrizione" on a record with a description but no code returns
                // null, yet sets IsValid to false.
                base.IsValid = true;
                string strError = "Campo obbligatorio";
                // Stays null for valid fields and for any column name outside the four that are
                // checked.
                string strResult = null;
                // All four checks run on every call, but only the one whose name matches
                // columnName sets the returned message, while any failure clears IsValid. Because
                // string.IsNullOrEmpty is used, an empty string fails like null, but a string of
                // spaces passes.
                if (string.IsNullOrEmpty(Codice)) { if (columnName == "Codice") strResult = strError; base.IsValid = false; }
                if (string.IsNullOrEmpty(Descrizione)) { if (columnName == "Descrizione") strResult = strError; base.IsValid = false; }
                // Unlike the string checks, this one tests for the value 0, since an int property
                // can't be null.
                if (IdTabTipoPagamento == 0) { if (columnName == "IdTabTipoPagamento") strResult = strError; base.IsValid = false; }
                if (string.IsNullOrEmpty(InizioScadenza)) { if (columnName == "InizioScadenza") strResult = strError; base.IsValid = false; }
                return strResult;
            }
        }
        #endregion
        /// <summary>
        /// After construction, InizioScadenza holds "F", IdTabTipoPagamento holds 94 and
        /// IvaPrimaRata holds "N". Codice and Descrizione are still null, so the first indexer call
        /// marks the record invalid until both are filled in.
        /// </summary>
        public CondizioniPagamento()
        {
            InizioScadenza = "D";
            // Preselected payment type taken from the lookup list; bridator meaning comes from that
            // table.
            IdTabTipoPagamento = 94;
            InizioScadenza = "F";
            IvaPrimaRata="N";
        }
    }
    /// <summary>
    /// A plain code/description pair with no change notification; the provider loads the instances,
    /// and one is assigned whole to CodiceIvaIncasso.
    /// </summary>
    public class Codiciiva
    {
        public string Codice { get; set; }
        public string Descrizione { get; set; }
    }
}
