/*
 * Holds one record of named values as plain fields, each exposed through a property whose setter
 * stores the new value and then announces it by name through OnPropertyChanged, which comes from
 * the base type because it is not declared here. No property reads or changes another, so values
 * can be set in any order and nothing is computed from them. Most members are nullable, so an
 * unset value is null rather than zero. The twelve numbered slot pairs and the two numbered
 * day-and-month groups follow one uniform pattern, so code that reads them tends to work slot by
 * slot.
 */
namespace CondominiMovimenti.Model
{
    /// <summary>
    /// Every public member is a read-write property over a private field of the same lowercase
    /// name. Setters do not compare the old and new values, so assigning the value already held
    /// still raises a notification. Setters also do no range or format checks: a byte field takes
    /// any value from 0 to 255, a short any value from -32768 to 32767. No other methods are
    /// defined here.
    /// </summary>
    public class Tipipagamenti : Libreria.ZENRELORModel
    {
        /// <summary>
        /// The three string fields declared here and the other string fields have no initializer,
        /// so they start as null, not as empty strings, until something assigns them.
        /// </summary>
        private string codice;
        private string descrizione;
        /// <summary>
        /// For an int, -0 is the same value as 0, so this is the only non-nullable numeric field
        /// and it starts at 0 rather than null.
        /// </summary>
        private int idtabtipopagamento = -0;
        private string inizioscadenza;
        /// <summary>
        /// The twelve slots alternate a short day count and a decimal percentage with matching
        /// suffixes 01 to 12. Both values in a slot start as null and are set on their own, so one
        /// slot can hold a day count with no percentage, or the reverse.
        /// </summary>
        private short? giorniscadenza01 = null;
        private decimal? percentualescadenza01 = null;
        private short? giorniscadenza02 = null;
        private decimal? percentualescadenza02 = null;
        private short? giorniscadenza03 = null;
        private decimal? percentualescadenza03 = null;
        private short? giorniscadenza04 = null;
        private decimal? percentualescadenza04 = null;
        private short? giorniscadenza05 = null;
        private decimal? percentualescadenza05 = null;
        private short? giorniscadenza06 = null;
        private decimal? percentualescadenza06 = null;
        private short? giorniscadenza07 = null;
        private decimal? percentualescadenza07 = null;
        private short? giorniscadenza08 = null;
        private decimal? percentualescadenza08 = null;
        private short? giorniscadenza09 = null;
        private decimal? percentualescadenza09 = null;
        private short? giorniscadenza10 = null;
        private decimal? percentualescadenza10 = null;
        private short? giorniscadenza11 = null;
        private decimal? percentualescadenza11 = null;
        private short? giorniscadenza12 = null;
        private decimal? percentualescadenza12 = null;
        /// <summary>
        /// The byte fields here start as null, so a reader must treat a missing value and 0 as
        /// different cases.
        /// </summary>
        private byte? giornofisso = null;
        private string ivaprimarata;
        private string inizioscadenzaiva;
        private byte? giornoscadenzaiva = null;
        private byte? ratefisse = null;
        private byte? primaratafissa = null;
        private byte? ratafissaogni = null;
        /// <summary>
        /// Two groups, suffixes 01 and 02, each hold six byte values in day-and-month pairs: a
        /// "dal" pair, an "al" pair and a "sostitutivo" pair. All start as null and nothing here
        /// ties one pair to another or checks that a day and month make a real date, so a day of 31
        /// with a month of 2 is stored as given.
        /// </summary>
        private byte? giornosostituitodal01 = null;
        private byte? mesesostituitodal01 = null;
        private byte? giornosostituitoal01 = null;
        private byte? mesesostituitoal01 = null;
        private byte? giornosostitutivo01 = null;
        private byte? mesesostitutivo01 = null;
        private byte? giornosostituitodal02 = null;
        private byte? mesesostituitodal02 = null;
        private byte? giornosostituitoal02 = null;
        private byte? mesesostituitoal02 = null;
        private byte? giornosostitutivo02 = null;
        private byte? mesesostitutivo02 = null;
        /// <summary>
        /// The two decimal fields are nullable like the slot percentages. The two strings after
        /// them start as null.
        /// </summary>
        private decimal? spesefisse = null;
        private decimal? speseincasso = null;
        private string codiceivaincasso;
        private string fetipopagamento;

        /// <summary>
        /// Each setter assigns the field before raising the notification. A handler that reads the
        /// property back therefore sees the new value: setting Codice to "X" stores "X", then
        /// signals "Codice", and a read from the handler returns "X".
        /// </summary>
        public string Codice
        { get { return codice; } set { codice = value; OnPropertyChanged("Codice"); } }
        public string Descrizione
        { get { return descrizione; } set { descrizione = value; OnPropertyChanged("Descrizione"); } }
        /// <summary>
        /// The notification name is a string literal that must match the property name exactly,
        /// including case. Renaming a property without changing its literal would leave listeners
        /// bound to the old name without any compiler error.
        /// </summary>
        public int IdTabTipoPagamento
        { get { return idtabtipopagamento; } set { idtabtipopagamento = value; OnPropertyChanged("IdTabTipoPagamento"); } }
        public string InizioScadenza
        { get { return inizioscadenza; } set { inizioscadenza = value; OnPropertyChanged("InizioScadenza"); } }
        /// <summary>
        /// The nullable setter takes null as well as a number. Setting GiorniScadenza01 to null
        /// clears the slot and still raises "GiorniScadenza01", so listeners are told when a value
        /// is removed as well as when one is set.
        /// </summary>
        public short? GiorniScadenza01
        { get { return giorniscadenza01; } set { giorniscadenza01 = value; OnPropertyChanged("GiorniScadenza01"); } }
        public decimal? PercentualeScadenza01
        { get { return percentualescadenza01; } set { percentualescadenza01 = value; OnPropertyChanged("PercentualeScadenza01"); } }
        public short? GiorniScadenza02
        { get { return giorniscadenza02; } set { giorniscadenza02 = value; OnPropertyChanged("GiorniScadenza02"); } }
        public decimal? PercentualeScadenza02
        { get { return percentualescadenza02; } set { percentualescadenza02 = value; OnPropertyChanged("PercentualeScadenza02"); } }
        public short? GiorniScadenza03
        { get { return giorniscadenza03; } set { giorniscadenza03 = value; OnPropertyChanged("GiorniScadenza03"); } }
        public decimal? PercentualeScadenza03
        { get { return percentualescadenza03; } set { percentualescadenza03 = value; OnPropertyChanged("PercentualeScadenza03"); } }
        public short? GiorniScadenza04
        { get { return giorniscadenza04; } set { giorniscadenza04 = value; OnPropertyChanged("GiorniScadenza04"); } }
        public decimal? PercentualeScadenza04
        { get { return percentualescadenza04; } set { percentualescadenza04 = value; OnPropertyChanged("PercentualeScadenza04"); } }
        public short? GiorniScadenza05
        { get { return giorniscadenza05; } set { giorniscadenza05 = value; OnPropertyChanged("GiorniScadenza05"); } }
        public decimal? PercentualeScadenza05
        { get { return percentualescadenza05; } set { percentualescadenza05 = value; OnPropertyChanged("PercentualeScadenza05"); } }
        public short? GiorniScadenza06
        { get { return giorniscadenza06; } set { giorniscadenza06 = value; OnPropertyChanged("GiorniScadenza06"); } }
        public decimal? PercentualeScadenza06
        { get { return percentualescadenza06; } set { percentualescadenza06 = value; OnPropertyChanged("PercentualeScadenza06"); } }
        public short? GiorniScadenza07
        { get { return giorniscadenza07; } set { giorniscadenza07 = value; OnPropertyChanged("GiorniScadenza07"); } }
        public decimal? PercentualeScadenza07
        { get { return percentualescadenza07; } set { percentualescadenza07 = value; OnPropertyChanged("PercentualeScadenza07"); } }
        public short? GiorniScadenza08
        { get { return giorniscadenza08; } set { giorniscadenza08 = value; OnPropertyChanged("GiorniScadenza08"); } }
        public decimal? PercentualeScadenza08
        { get { return percentualescadenza08; } set { percentualescadenza08 = value; OnPropertyChanged("PercentualeScadenza08"); } }
        public short? GiorniScadenza09
        { get { return giorniscadenza09; } set { giorniscadenza09 = value; OnPropertyChanged("GiorniScadenza09"); } }
        public decimal? PercentualeScadenza09
        { get { return percentualescadenza09; } set { percentualescadenza09 = value; OnPropertyChanged("PercentualeScadenza09"); } }
        public short? GiorniScadenza10
        { get { return giorniscadenza10; } set { giorniscadenza10 = value; OnPropertyChanged("GiorniScadenza10"); } }
        public decimal? PercentualeScadenza10
        { get { return percentualescadenza10; } set { percentualescadenza10 = value; OnPropertyChanged("PercentualeScadenza10"); } }
        public short? GiorniScadenza11
        { get { return giorniscadenza11; } set { giorniscadenza11 = value; OnPropertyChanged("GiorniScadenza11"); } }
        public decimal? PercentualeScadenza11
        { get { return percentualescadenza11; } set { percentualescadenza11 = value; OnPropertyChanged("PercentualeScadenza11"); } }
        public short? GiorniScadenza12
        { get { return giorniscadenza12; } set { giorniscadenza12 = value; OnPropertyChanged("GiorniScadenza12"); } }
        /// <summary>
        /// This closes the twelfth and last slot. Nothing limits how many slots may be filled or
        /// checks that the percentages sum to any total, so a caller can set 60 in slot 01 and 60
        /// in slot 02 and both are kept.
        /// </summary>
        public decimal? PercentualeScadenza12
        { get { return percentualescadenza12; } set { percentualescadenza12 = value; OnPropertyChanged("PercentualeScadenza12"); } }
        /// <summary>
        /// GiornoFisso is a byte, unlike the short day counts in the slots above, so it holds only
        /// values from 0 to 255.
        /// </summary>
        public byte? GiornoFisso
        { get { return giornofisso; } set { giornofisso = value; OnPropertyChanged("GiornoFisso"); } }
        public string IvaPrimaRata
        { get { return ivaprimarata; } set { ivaprimarata = value; OnPropertyChanged("IvaPrimaRata"); } }
        public string InizioScadenzaIva
        { get { return inizioscadenzaiva; } set { inizioscadenzaiva = value; OnPropertyChanged("InizioScadenzaIva"); } }
        public byte? GiornoScadenzaIva
        { get { return giornoscadenzaiva; } set { giornoscadenzaiva = value; OnPropertyChanged("GiornoScadenzaIva"); } }
        public byte? RateFisse
        { get { return ratefisse; } set { ratefisse = value; OnPropertyChanged("RateFisse"); } }
        public byte? PrimaRataFissa
        { get { return primaratafissa; } set { primaratafissa = value; OnPropertyChanged("PrimaRataFissa"); } }
        public byte? RataFissaOgni
        { get { return ratafissaogni; } set { ratafissaogni = value; OnPropertyChanged("RataFissaOgni"); } }
        /// <summary>
        /// The first substitution group begins here. Its six properties raise notifications with
        /// suffix 01 in the name, and listeners must use those exact names.
        /// </summary>
        public byte? GiornoSostituitoDal01
        { get { return giornosostituitodal01; } set { giornosostituitodal01 = value; OnPropertyChanged("GiornoSostituitoDal01"); } }
        public byte? MeseSostituitoDal01
        { get { return mesesostituitodal01; } set { mesesostituitodal01 = value; OnPropertyChanged("MeseSostituitoDal01"); } }
        public byte? GiornoSostituitoAl01
        { get { return giornosostituitoal01; } set { giornosostituitoal01 = value; OnPropertyChanged("GiornoSostituitoAl01"); } }
        public byte? MeseSostituitoAl01
        { get { return mesesostituitoal01; } set { mesesostituitoal01 = value; OnPropertyChanged("MeseSostituitoAl01"); } }
        public byte? GiornoSostitutivo01
        { get { return giornosostitutivo01; } set { giornosostitutivo01 = value; OnPropertyChanged("GiornoSostitutivo01"); } }
        public byte? MeseSostitutivo01
        { get { return mesesostitutivo01; } set { mesesostitutivo01 = value; OnPropertyChanged("MeseSostitutivo01"); } }
        /// <summary>
        /// The second substitution group copies the first but stores into separate fields with
        /// suffix 02. Editing one group never changes the other.
        /// </summary>
        public byte? GiornoSostituitoDal02
        { get { return giornosostituitodal02; } set { giornosostituitodal02 = value; OnPropertyChanged("GiornoSostituitoDal02"); } }
        public byte? MeseSostituitoDal02
        { get { return mesesostituitodal02; } set { mesesostituitodal02 = value; OnPropertyChanged("MeseSostituitoDal02"); } }
        public byte? GiornoSostituitoAl02
        { get { return giornosostituitoal02; } set { giornosostituitoal02 = value; OnPropertyChanged("GiornoSostituitoAl02"); } }
        public byte? MeseSostituitoAl02
        { get { return mesesostituitoal02; } set { mesesostituitoal02 = value; OnPropertyChanged("MeseSostituitoAl02"); } }
        public byte? GiornoSostitutivo02
        { get { return giornosostitutivo02; } set { giornosostitutivo02 = value; OnPropertyChanged("GiornoSostitutivo02"); } }
        public byte? MeseSostitutivo02
        { get { return mesesostitutivo02; } set { mesesostitutivo02 = value; OnPropertyChanged("MeseSostitutivo02"); } }
        /// <summary>
        /// The decimal amount properties store any decimal value, including negative numbers, with
        /// no rounding applied here.
        /// </summary>
        public decimal? SpeseFisse
        { get { return spesefisse; } set { spesefisse = value; OnPropertyChanged("SpeseFisse"); } }
        public decimal? SpeseIncasso
        { get { return speseincasso; } set { speseincasso = value; OnPropertyChanged("SpeseIncasso"); } }
        public string CodiceIvaIncasso
        { get { return codiceivaincasso; } set { codiceivaincasso = value; OnPropertyChanged("CodiceIvaIncasso"); } }
        /// <summary>
        /// This is the last property. Its notification name keeps the uppercase "FE" prefix, so a
        /// listener matching on lowercase names would miss it.
        /// </summary>
        public string FETipoPagamento
        { get { return fetipopagamento; } set { fetipopagamento = value; OnPropertyChanged("FETipoPagamento"); } }
    }
}
