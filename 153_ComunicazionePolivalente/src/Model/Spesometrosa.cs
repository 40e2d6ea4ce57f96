/*
 * Eight record classes that WPF views can bind to, one per record kind, each tied to a parent by
 * IdSpesometro and to a counterpart by IdClifor, with Id, Provenienza, NumeroModulo and
 * RagionprineVane common to all. Every setter stores its backing field and then raises
 * OnPropertyChanged with the property's own name, so the string must match the property exactly
 * for bound views to refresh. Each class answers IDataErrorInfo through its indexer, which re-runs
 * all of that class's required-field checks on every call, resets and lowers the inherited IsValid
 * flag, and returns a message only for the column asked about. Digit and length limits are
 * declared with CifreIntere, CifreDecimali and LunghezzaMax attributes; none of the code here
 * reads them, so the setters accept any value. The classes share no state with one another.
 */
using Libreria;
using System;
using System.ComponentModel;
using System.Windows;
using System.Windows.Controls;

namespace ComunicazionePolivalente.Model
{
    /// <summary>
    /// Record whose indexer requires four fields: IdSpesometro, IdClifor, NumeroOperazioni and
    /// ImportoComplessivo. All four are non-nullable value types that start at 0, so a freshly
    /// created instance fails every check until each one is assigned a non-zero value.
    /// </summary>
    public class Spesometrosa : ZENRELORModel, IDataErrorInfo
    {
        /// <summary>
        /// Backing field for Id. The indexer never checks it, so an instance with Id 0 can still be
        /// reported valid.
        /// </summary>
        private int id;
        private int idspesometro;
        private int idclifor;
        /// <summary>
        /// Non-nullable count. Its default of 0 is indistinguishable from "not entered", and the
        /// indexer treats 0 as missing.
        /// </summary>
        private int numerooperazioni;
        /// <summary>
        /// Non-nullable amount. As with the count, the default 0 is what the indexer reads as a
        /// missing value.
        /// </summary>
        private decimal importocomplessivo;
        private string noleggioleasing;
        private string provenienza;
        /// <summary>
        /// Nullable, so null means no module number was given. No check in this class rejects null.
        /// </summary>
        private int? numeromodulo;

        #region Property Campi Tabella
        /// <summary>
        /// The setter raises the notification on every assignment, even when the new value equals
        /// the old one.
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
        public int IdSpesometro
        {
            get { return idspesometro; }
            set
            {
                idspesometro = value;
                OnPropertyChanged("IdSpesometro");
            }
        }
        public int IdClifor
        {
            get { return idclifor; }
            set
            {
                idclifor = value;
                OnPropertyChanged("IdClifor");
            }
        }
        /// <summary>
        /// The attribute only declares a six-digit limit. The setter itself stores any int, so
        /// 1234567 is kept as is unless code that reads the attribute rejects it.
        /// </summary>
        [CifreIntere(6)]
        public int NumeroOperazioni
        {
            get { return numerooperazioni; }
            set
            {
                numerooperazioni = value;
                OnPropertyChanged("NumeroOperazioni");
            }
        }
        /// <summary>
        /// Eleven integer digits and zero decimals are declared, but the setter stores the decimal
        /// untouched. For example, 10.5 stays 10.5 here; any rounding or rejection has to happen
        /// wherever the attributes are read.
        /// </summary>
        [CifreIntere(11)]
        [CifreDecimali(0)]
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
        /// The declared maximum length is 1. The setter keeps strings of any length, and null as
        /// well.
        /// </summary>
        [LunghezzaMax(1)]
        public string NoleggioLeasing
        {
            get { return noleggioleasing; }
            set
            {
                noleggioleasing = value;
                OnPropertyChanged("NoleggioLeasing");
            }
        }
        [LunghezzaMax(1)]
        public string Provenienza
        {
            get { return provenienza; }
            set
            {
                provenienza = value;
                OnPropertyChanged("Provenienza");
            }
        }
        /// <summary>
        /// Eight digits are declared for a nullable int. A null value is stored and no digit count
        /// applies to it here.
        /// </summary>
        [CifreIntere(8)]
        public int? NumeroModulo
        {
            get { return numeromodulo; }
            set
            {
                numeromodulo = value;
                OnPropertyChanged("NumeroModulo");
            }
        }
        #endregion

        #region Validazione per IDataErrorInfo
        //============================
        // IDataErrorInfo
        //============================
        public string Error { get { return null; } }

        /// <summary>
        /// WPF bindings with data-error validation call this indexer with the bound property's
        /// name. Every call evaluates all four required fields, whatever columnName is, so IsValid
        /// reflects the whole record while the returned string concerns only the requested column.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // Reset first, so a record that was corrected since the previous call can report
                // valid again. Without this line IsValid would stay false for good after the first
                // failure, because the checks below only ever set it to false. The setters do not
                // touch IsValid; it changes only when this indexer runs.
                IsValid = true;
                // One shared message is returned for every failing required field in this class.
                string s = "Campo obbligatorio";
                // Stays null, meaning "no error", for valid columns and for any name not checked
                // below, such as NoleggioLeasing or NumeroModulo.
                string s1 = null;
                // Only 0 counts as unset. Negative ids pass this check.
                if (IdSpesometro == 0)
                {
                    IsValid = false;
                    // The comparison uses string ==, which is ordinal and case-sensitive. A lookup
                    // for "idspesometro" therefore gets null even when the id is 0, although
                    // IsValid is still lowered.
                    if (columnName == "IdSpesometro")
                        s1 = s;
                }
                if (IdClifor == 0)
                {
                    IsValid = false;
                    if (columnName == "IdClifor")
                        s1 = s;
                }
                // Only exactly 0 is treated as missing. For example, NumeroOperazioni = -3 passes
                // and leaves IsValid unaffected by this check.
                if (NumeroOperazioni == 0)
                {
                    IsValid = false;
                    if (columnName == "NumeroOperazioni")
                        s1 = s;
                }
                // Decimal equality ignores scale, so 0.00m == 0 is true and an amount entered as
                // 0.00 is flagged just like an untouched default.
                if (ImportoComplessivo == 0)
                {
                    IsValid = false;
                    if (columnName == "ImportoComplessivo")
                        s1 = s;
                }
                // Worked example: IdSpesometro 5, IdClifor 0, NumeroOperazioni 2,
                // ImportoComplessivo 100. A call with "IdClifor" returns the message. A call with
                // "IdSpesometro" returns null, but IsValid is still false because IdClifor failed
                // during the same pass.
                return s1;
            }
        }
        #endregion

        #region Property campi Query
        /// <summary>
        /// Backing field for RagionprineVane. It sits in its own region apart from the table
        /// fields, and no validation reads it.
        /// </summary>
        private string ragionprinevane;

        /// <summary>
        /// Like the other setters, it notifies under the exact property name. Renaming the property
        /// without changing the literal would leave bindings stale.
        /// </summary>
        public string RagionprineVane
        {
            get { return ragionprinevane; }
            set
            {
                ragionprinevane = value;
                OnPropertyChanged("RagionprineVane");
            }
        }
        #endregion
    }

    /// <summary>
    /// Record carrying three nullable flags and eleven nullable amounts. The indexer requires only
    /// IdSpesometro and IdClifor, so every flag and amount may be left null and the record can
    /// still be valid.
    /// </summary>
    public class Spesometrobl : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private int idspesometro;
        private int idclifor;
        /// <summary>
        /// bool? has three states. Null stays distinct from false, and no check here forces a
        /// choice.
        /// </summary>
        private bool? swblacklist;
        private bool? swnonresidente;
        private bool? swacquistinonresidente;
        /// <summary>
        /// Nullable amounts: null means no value was given, and the indexer ignores every one of
        /// them.
        /// </summary>
        private decimal? attiveimporto;
        private decimal? attiveimposta;
        private decimal? attivecessioneimporto;
        private decimal? attiveprestazioniimporto;
        private decimal? attivenoteimporto;
        private decimal? attivenoteimposta;
        private decimal? passiveimporto;
        private decimal? passiveimposta;
        private decimal? passivenonsoggettoiva;
        private decimal? passivenoteimporto;
        private decimal? passivenoteimposta;
        private string provenienza;
        private int? numeromodulo;

        #region Property Campi Tabella
        /// <summary>
        /// Setters in this class notify on every assignment, equal values included, just as in the
        /// other classes.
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
        public int IdSpesometro
        {
            get { return idspesometro; }
            set
            {
                idspesometro = value;
                OnPropertyChanged("IdSpesometro");
            }
        }
        public int IdClifor
        {
            get { return idclifor; }
            set
            {
                idclifor = value;
                OnPropertyChanged("IdClifor");
            }
        }
        /// <summary>
        /// The notification literal begins with lowercase "sw" to match this property's name
        /// exactly. Any difference in case would stop bound views from refreshing.
        /// </summary>
        public bool? swBlackList
        {
            get { return swblacklist; }
            set
            {
                swblacklist = value;
                OnPropertyChanged("swBlackList");
            }
        }
        public bool? swNonResidente
        {
            get { return swnonresidente; }
            set
            {
                swnonresidente = value;
                OnPropertyChanged("swNonResidente");
            }
        }
        public bool? swAcquistiNonResidente
        {
            get { return swacquistinonresidente; }
            set
            {
                swacquistinonresidente = value;
                OnPropertyChanged("swAcquistiNonResidente");
            }
        }
        /// <summary>
        /// The digit attributes sit on a nullable decimal. A null value is stored as is, and these
        /// limits matter only to code that reads the attributes.
        /// </summary>
        [CifreIntere(11)]
        [CifreDecimali(0)]
        public decimal? AttiveImporto
        {
            get { return attiveimporto; }
            set
            {
                attiveimporto = value;
                OnPropertyChanged("AttiveImporto");
            }
        }
        [CifreIntere(11)]
        [CifreDecimali(0)]
        public decimal? AttiveImposta
        {
            get { return attiveimposta; }
            set
            {
                attiveimposta = value;
                OnPropertyChanged("AttiveImposta");
            }
        }
        [CifreIntere(11)]
        [CifreDecimali(0)]
        public decimal? AttiveCessioneImporto
        {
            get { return attivecessioneimporto; }
            set
            {
                attivecessioneimporto = value;
                OnPropertyChanged("AttiveCessioneImporto");
            }
        }
        [CifreIntere(11)]
        [CifreDecimali(0)]
        public decimal? AttivePrestazioniImporto
        {
            get { return attiveprestazioniimporto; }
            set
            {
                attiveprestazioniimporto = value;
                OnPropertyChanged("AttivePrestazioniImporto");
            }
        }
        [CifreIntere(11)]
        [CifreDecimali(0)]
        public decimal? AttiveNoteImporto
        {
            get { return attivenoteimporto; }
            set
            {
                attivenoteimporto = value;
                OnPropertyChanged("AttiveNoteImporto");
            }
        }
        [CifreIntere(11)]
        [CifreDecimali(0)]
        public decimal? AttiveNoteImposta
        {
            get { return attivenoteimposta; }
            set
            {
                attivenoteimposta = value;
                OnPropertyChanged("AttiveNoteImposta");
            }
        }
        /// <summary>
        /// The passive amounts use the same limits and null handling as the active ones above.
        /// </summary>
        [CifreIntere(11)]
        [CifreDecimali(0)]
        public decimal? PassiveImporto
        {
            get { return passiveimporto; }
            set
            {
                passiveimporto = value;
                OnPropertyChanged("PassiveImporto");
            }
        }
        [CifreIntere(11)]
        [CifreDecimali(0)]
        public decimal? PassiveImposta
        {
            get { return passiveimposta; }
            set
            {
                passiveimposta = value;
                OnPropertyChanged("PassiveImposta");
            }
        }
        [CifreIntere(11)]
        [CifreDecimali(0)]
        public decimal? PassiveNonSoggettoIva
        {
            get { return passivenonsoggettoiva; }
            set
            {
                passivenonsoggettoiva = value;
                OnPropertyChanged("PassiveNonSoggettoIva");
            }
        }
        [CifreIntere(11)]
        [CifreDecimali(0)]
        public decimal? PassiveNoteImporto
        {
            get { return passivenoteimporto; }
            set
            {
                passivenoteimporto = value;
                OnPropertyChanged("PassiveNoteImporto");
            }
        }
        [CifreIntere(11)]
        [CifreDecimali(0)]
        public decimal? PassiveNoteImposta
        {
            get { return passivenoteimposta; }
            set
            {
                passivenoteimposta = value;
                OnPropertyChanged("PassiveNoteImposta");
            }
        }
        /// <summary>
        /// Same declared one-character limit as in the other classes. The setter does not enforce
        /// it.
        /// </summary>
        [LunghezzaMax(1)]
        public string Provenienza
        {
            get { return provenienza; }
            set
            {
                provenienza = value;
                OnPropertyChanged("Provenienza");
            }
        }
        [CifreIntere(8)]
        public int? NumeroModulo
        {
            get { return numeromodulo; }
            set
            {
                numeromodulo = value;
                OnPropertyChanged("NumeroModulo");
            }
        }
        #endregion

        #region Validazione per IDataErrorInfo
        //============================
        // IDataErrorInfo
        //============================
        public string Error { get { return null; } }

        /// <summary>
        /// Same pattern as the first class, but only two fields are required. A call for any amount
        /// or flag name always returns null, while IsValid still reflects the two id checks.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // Reset before the checks so that a record that has since been corrected reads
                // valid again.
                IsValid = true;
                string s = "Campo obbligatorio";
                string s1 = null;
                // 0 is treated as an unset parent id. Negative values pass.
                if (IdSpesometro == 0)
                {
                    IsValid = false;
                    if (columnName == "IdSpesometro")
                        s1 = s;
                }
                // Evaluated independently of the previous check, so both ids lower IsValid when
                // both are 0, even though only one column name can match.
                if (IdClifor == 0)
                {
                    IsValid = false;
                    if (columnName == "IdClifor")
                        s1 = s;
                }
                // Example: with IdSpesometro 0 and IdClifor 7, a call with "AttiveImporto" returns
                // null, but IsValid ends up false.
                return s1;
            }
        }
        #endregion

        #region Property campi Query
        private string ragionprinevane;

        public string RagionprineVane
        {
            get { return ragionprinevane; }
            set
            {
                ragionprinevane = value;
                OnPropertyChanged("RagionprineVane");
            }
        }
        #endregion
    }

    /// <summary>
    /// Record with dates, a document number and nullable amounts. The indexer requires only the two
    /// ids; dates, flags and amounts may all stay null.
    /// </summary>
    public class Spesometrofe : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private int idspesometro;
        private int idclifor;
        private bool? swdocumentoriepilogativo;
        private bool? swivanonesposta;
        private string noleggioleasing;
        private bool? swautofattura;
        /// <summary>
        /// Nullable date. The two dates are independent values, and the indexer compares neither of
        /// them.
        /// </summary>
        private DateTime? datadocumento;
        private DateTime? dataregistrazione;
        /// <summary>
        /// Document-number text, limited by attribute to 15 characters. The setter stores longer
        /// strings unchanged.
        /// </summary>
        private string numerofattura;
        private decimal? importo;
        private decimal? imposta;
        private string provenienza;
        private int? numeromodulo;

        #region Property Campi Tabella
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        public int IdSpesometro
        {
            get { return idspesometro; }
            set
            {
                idspesometro = value;
                OnPropertyChanged("IdSpesometro");
            }
        }
        public int IdClifor
        {
            get { return idclifor; }
            set
            {
                idclifor = value;
                OnPropertyChanged("IdClifor");
            }
        }
        public bool? swDocumentoRiepilogativo
        {
            get { return swdocumentoriepilogativo; }
            set
            {
                swdocumentoriepilogativo = value;
                OnPropertyChanged("swDocumentoRiepilogativo");
            }
        }
        public bool? swIvaNonEsposta
        {
            get { return swivanonesposta; }
            set
            {
                swivanonesposta = value;
                OnPropertyChanged("swIvaNonEsposta");
            }
        }
        [LunghezzaMax(1)]
        public string NoleggioLeasing
        {
            get { return noleggioleasing; }
            set
            {
                noleggioleasing = value;
                OnPropertyChanged("NoleggioLeasing");
            }
        }
        public bool? swAutoFattura
        {
            get { return swautofattura; }
            set
            {
                swautofattura = value;
                OnPropertyChanged("swAutoFattura");
            }
        }
        public DateTime? DataDocumento
        {
            get { return datadocumento; }
            set
            {
                datadocumento = value;
                OnPropertyChanged("DataDocumento");
            }
        }
        public DateTime? DataRegistrazione
        {
            get { return dataregistrazione; }
            set
            {
                dataregistrazione = value;
                OnPropertyChanged("DataRegistrazione");
            }
        }
        /// <summary>
        /// A 15-character limit is declared. For example, a 20-character value is stored here as
        /// is.
        /// </summary>
        [LunghezzaMax(15)]
        public string NumeroFattura
        {
            get { return numerofattura; }
            set
            {
                numerofattura = value;
                OnPropertyChanged("NumeroFattura");
            }
        }
        /// <summary>
        /// Nullable amount with eleven integer digits and no decimals declared. Fractional or null
        /// values pass through the setter.
        /// </summary>
        [CifreIntere(11)]
        [CifreDecimali(0)]
        public decimal? Importo
        {
            get { return importo; }
            set
            {
                importo = value;
                OnPropertyChanged("Importo");
            }
        }
        [CifreIntere(11)]
        [CifreDecimali(0)]
        public decimal? Imposta
        {
            get { return imposta; }
            set
            {
                imposta = value;
                OnPropertyChanged("Imposta");
            }
        }
        [LunghezzaMax(1)]
        public string Provenienza
        {
            get { return provenienza; }
            set
            {
                provenienza = value;
                OnPropertyChanged("Provenienza");
            }
        }
        [CifreIntere(8)]
        public int? NumeroModulo
        {
            get { return numeromodulo; }
            set
            {
                numeromodulo = value;
                OnPropertyChanged("NumeroModulo");
            }
        }
        #endregion

        #region Validazione per IDataErrorInfo
        //============================
        // IDataErrorInfo
        //============================
        public string Error { get { return null; } }

        /// <summary>
        /// Only the two ids are validated. A query for NumeroFattura or DataDocumento returns null
        /// even when those fields are null.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // Reset IsValid on each call. The flag is only as current as the most recent
                // indexer call.
                IsValid = true;
                string s = "Campo obbligatorio";
                string s1 = null;
                if (IdSpesometro == 0)
                {
                    IsValid = false;
                    if (columnName == "IdSpesometro")
                        s1 = s;
                }
                if (IdClifor == 0)
                {
                    IsValid = false;
                    if (columnName == "IdClifor")
                        s1 = s;
                }
                // For a column name that matches neither check, the result is null while IsValid
                // may already be false.
                return s1;
            }
        }
        #endregion

        #region Property campi Query
        private string ragionprinevane;

        public string RagionprineVane
        {
            get { return ragionprinevane; }
            set
            {
                ragionprinevane = value;
                OnPropertyChanged("RagionprineVane");
            }
        }
        #endregion
    }

    /// <summary>
    /// Record similar to the previous one but with a swReverseCharge flag and without a leasing
    /// field or an invoice number. The indexer again requires only the two ids.
    /// </summary>
    public class Spesometrofr : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private int idspesometro;
        private int idclifor;
        private bool? swdocumentoriepilogativo;
        private bool? swivanonesposta;
        /// <summary>
        /// Nullable flag. Null, true and false are all accepted.
        /// </summary>
        private bool? swreversecharge;
        private bool? swautofattura;
        private DateTime? datadocumento;
        private DateTime? dataregistrazione;
        private decimal? importo;
        private decimal? imposta;
        private string provenienza;
        private int? numeromodulo;

        #region Property Campi Tabella
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        public int IdSpesometro
        {
            get { return idspesometro; }
            set
            {
                idspesometro = value;
                OnPropertyChanged("IdSpesometro");
            }
        }
        public int IdClifor
        {
            get { return idclifor; }
            set
            {
                idclifor = value;
                OnPropertyChanged("IdClifor");
            }
        }
        public bool? swDocumentoRiepilogativo
        {
            get { return swdocumentoriepilogativo; }
            set
            {
                swdocumentoriepilogativo = value;
                OnPropertyChanged("swDocumentoRiepilogativo");
            }
        }
        public bool? swIvaNonEsposta
        {
            get { return swivanonesposta; }
            set
            {
                swivanonesposta = value;
                OnPropertyChanged("swIvaNonEsposta");
            }
        }
        /// <summary>
        /// The notification literal matches the property name, lowercase prefix included.
        /// </summary>
        public bool? swReverseCharge
        {
            get { return swreversecharge; }
            set
            {
                swreversecharge = value;
                OnPropertyChanged("swReverseCharge");
            }
        }
        public bool? swAutoFattura
        {
            get { return swautofattura; }
            set
            {
                swautofattura = value;
                OnPropertyChanged("swAutoFattura");
            }
        }
        /// <summary>
        /// Nullable date. It is not required, so null passes validation.
        /// </summary>
        public DateTime? DataDocumento
        {
            get { return datadocumento; }
            set
            {
                datadocumento = value;
                OnPropertyChanged("DataDocumento");
            }
        }
        public DateTime? DataRegistrazione
        {
            get { return dataregistrazione; }
            set
            {
                dataregistrazione = value;
                OnPropertyChanged("DataRegistrazione");
            }
        }
        [CifreIntere(11)]
        [CifreDecimali(0)]
        public decimal? Importo
        {
            get { return importo; }
            set
            {
                importo = value;
                OnPropertyChanged("Importo");
            }
        }
        [CifreIntere(11)]
        [CifreDecimali(0)]
        public decimal? Imposta
        {
            get { return imposta; }
            set
            {
                imposta = value;
                OnPropertyChanged("Imposta");
            }
        }
        [LunghezzaMax(1)]
        public string Provenienza
        {
            get { return provenienza; }
            set
            {
                provenienza = value;
                OnPropertyChanged("Provenienza");
            }
        }
        [CifreIntere(8)]
        public int? NumeroModulo
        {
            get { return numeromodulo; }
            set
            {
                numeromodulo = value;
                OnPropertyChanged("NumeroModulo");
            }
        }
        #endregion

        #region Validazione per IDataErrorInfo
        //============================
        // IDataErrorInfo
        //============================
        public string Error { get { return null; } }

        /// <summary>
        /// Same two-field validation as the other records with nullable amounts. Every other column
        /// name always gets null.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // Reset first; without it, a record would stay invalid after its ids were
                // corrected.
                IsValid = true;
                string s = "Campo obbligatorio";
                string s1 = null;
                if (IdSpesometro == 0)
                {
                    IsValid = false;
                    if (columnName == "IdSpesometro")
                        s1 = s;
                }
                if (IdClifor == 0)
                {
                    IsValid = false;
                    if (columnName == "IdClifor")
                        s1 = s;
                }
                // Example: IdSpesometro 3 and IdClifor 9 give null for every column and leave
                // IsValid true.
                return s1;
            }
        }
        #endregion

        #region Property campi Query
        private string ragionprinevane;

        public string RagionprineVane
        {
            get { return ragionprinevane; }
            set
            {
                ragionprinevane = value;
                OnPropertyChanged("RagionprineVane");
            }
        }
        #endregion
    }

    /// <summary>
    /// Record holding dates, a document number and nullable amounts. Only the two ids are required.
    /// </summary>
    public class Spesometrone : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private int idspesometro;
        private int idclifor;
        private DateTime? datadocumento;
        private DateTime? dataregistrazione;
        /// <summary>
        /// The document number is stored as text, so leading zeros are kept; a 15-character limit
        /// is declared on the property.
        /// </summary>
        private string numerodocumento;
        private decimal? importo;
        private decimal? imposta;
        private string provenienza;
        private int? numeromodulo;

        #region Property Campi Tabella
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        public int IdSpesometro
        {
            get { return idspesometro; }
            set
            {
                idspesometro = value;
                OnPropertyChanged("IdSpesometro");
            }
        }
        public int IdClifor
        {
            get { return idclifor; }
            set
            {
                idclifor = value;
                OnPropertyChanged("IdClifor");
            }
        }
        public DateTime? DataDocumento
        {
            get { return datadocumento; }
            set
            {
                datadocumento = value;
                OnPropertyChanged("DataDocumento");
            }
        }
        public DateTime? DataRegistrazione
        {
            get { return dataregistrazione; }
            set
            {
                dataregistrazione = value;
                OnPropertyChanged("DataRegistrazione");
            }
        }
        /// <summary>
        /// The declared limit of 15 is not applied by this setter.
        /// </summary>
        [LunghezzaMax(15)]
        public string NumeroDocumento
        {
            get { return numerodocumento; }
            set
            {
                numerodocumento = value;
                OnPropertyChanged("NumeroDocumento");
            }
        }
        [CifreIntere(11)]
        [CifreDecimali(0)]
        public decimal? Importo
        {
            get { return importo; }
            set
            {
                importo = value;
                OnPropertyChanged("Importo");
            }
        }
        [CifreIntere(11)]
        [CifreDecimali(0)]
        public decimal? Imposta
        {
            get { return imposta; }
            set
            {
                imposta = value;
                OnPropertyChanged("Imposta");
            }
        }
        [LunghezzaMax(1)]
        public string Provenienza
        {
            get { return provenienza; }
            set
            {
                provenienza = value;
                OnPropertyChanged("Provenienza");
            }
        }
        [CifreIntere(8)]
        public int? NumeroModulo
        {
            get { return numeromodulo; }
            set
            {
                numeromodulo = value;
                OnPropertyChanged("NumeroModulo");
            }
        }
        #endregion

        #region Validazione per IDataErrorInfo
        //============================
        // IDataErrorInfo
        //============================
        public string Error { get { return null; } }

        /// <summary>
        /// Validates only IdSpesometro and IdClifor; the other fields, null or not, never produce a
        /// message.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // Reset IsValid on every call, so the flag reflects the state at this moment.
                IsValid = true;
                string s = "Campo obbligatorio";
                string s1 = null;
                if (IdSpesometro == 0)
                {
                    IsValid = false;
                    if (columnName == "IdSpesometro")
                        s1 = s;
                }
                if (IdClifor == 0)
                {
                    IsValid = false;
                    if (columnName == "IdClifor")
                        s1 = s;
                }
                // Returns the message only when the requested column is one of the two ids and
                // that id is 0.
                return s1;
            }
        }
        #endregion

        #region Property campi Query
        private string ragionprinevane;

        public string RagionprineVane
        {
            get { return ragionprinevane; }
            set
            {
                ragionprinevane = value;
                OnPropertyChanged("RagionprineVane");
            }
        }
        #endregion
    }

    /// <summary>
    /// The smallest record: ids, two dates, two nullable amounts, Provenienza and NumeroModulo.
    /// Only the two ids are required.
    /// </summary>
    public class Spesometronr : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private int idspesometro;
        private int idclifor;
        private DateTime? datadocumento;
        private DateTime? dataregistrazione;
        /// <summary>
        /// Nullable amount. Zero and null both pass validation in this class.
        /// </summary>
        private decimal? importo;
        private decimal? imposta;
        private string provenienza;
        private int? numeromodulo;

        #region Property Campi Tabella
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        public int IdSpesometro
        {
            get { return idspesometro; }
            set
            {
                idspesometro = value;
                OnPropertyChanged("IdSpesometro");
            }
        }
        public int IdClifor
        {
            get { return idclifor; }
            set
            {
                idclifor = value;
                OnPropertyChanged("IdClifor");
            }
        }
        public DateTime? DataDocumento
        {
            get { return datadocumento; }
            set
            {
                datadocumento = value;
                OnPropertyChanged("DataDocumento");
            }
        }
        public DateTime? DataRegistrazione
        {
            get { return dataregistrazione; }
            set
            {
                dataregistrazione = value;
                OnPropertyChanged("DataRegistrazione");
            }
        }
        [CifreIntere(11)]
        [CifreDecimali(0)]
        public decimal? Importo
        {
            get { return importo; }
            set
            {
                importo = value;
                OnPropertyChanged("Importo");
            }
        }
        [CifreIntere(11)]
        [CifreDecimali(0)]
        public decimal? Imposta
        {
            get { return imposta; }
            set
            {
                imposta = value;
                OnPropertyChanged("Imposta");
            }
        }
        [LunghezzaMax(1)]
        public string Provenienza
        {
            get { return provenienza; }
            set
            {
                provenienza = value;
                OnPropertyChanged("Provenienza");
            }
        }
        [CifreIntere(8)]
        public int? NumeroModulo
        {
            get { return numeromodulo; }
            set
            {
                numeromodulo = value;
                OnPropertyChanged("NumeroModulo");
            }
        }
        #endregion

        #region Validazione per IDataErrorInfo
        //============================
        // IDataErrorInfo
        //============================
        public string Error { get { return null; } }

        /// <summary>
        /// Same two-field check pattern. IsValid is recomputed in full on every call.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // Reset first, so a corrected record can read valid again.
                IsValid = true;
                string s = "Campo obbligatorio";
                string s1 = null;
                if (IdSpesometro == 0)
                {
                    IsValid = false;
                    if (columnName == "IdSpesometro")
                        s1 = s;
                }
                if (IdClifor == 0)
                {
                    IsValid = false;
                    if (columnName == "IdClifor")
                        s1 = s;
                }
                // Example: IdSpesometro 0 and IdClifor 0. A call with "IdClifor" returns the
                // message, a call with "Importo" returns null, and both calls leave IsValid false.
                return s1;
            }
        }
        #endregion

        #region Property campi Query
        private string ragionprinevane;

        public string RagionprineVane
        {
            get { return ragionprinevane; }
            set
            {
                ragionprinevane = value;
                OnPropertyChanged("RagionprineVane");
            }
        }
        #endregion
    }

    /// <summary>
    /// Cash-operation record. Unlike the others, bridator date and amount are non-nullable and required,
    /// so the indexer checks four fields here.
    /// </summary>
    public class Spesometrodf : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private int idspesometro;
        private int idclifor;
        /// <summary>
        /// Non-nullable date. Until it is assigned, it holds default(DateTime), which is
        /// DateTime.MinValue, and the indexer treats that value as missing.
        /// </summary>
        private DateTime dataoperazione;
        /// <summary>
        /// Non-nullable amount. Its default of 0 is read as missing by the indexer.
        /// </summary>
        private decimal importo;
        private string noleggioleasing;
        private string provenienza;
        /// <summary>
        /// Nullable and unchecked, as in the other records.
        /// </summary>
        private int? numeromodulo;

        #region Property Campi Tabella
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        public int IdSpesometro
        {
            get { return idspesometro; }
            set
            {
                idspesometro = value;
                OnPropertyChanged("IdSpesometro");
            }
        }
        public int IdClifor
        {
            get { return idclifor; }
            set
            {
                idclifor = value;
                OnPropertyChanged("IdClifor");
            }
        }
        /// <summary>
        /// Being non-nullable, this property cannot hold "no date". The unset state is represented
        /// only by the default value.
        /// </summary>
        public DateTime DataOperazione
        {
            get { return dataoperazione; }
            set
            {
                dataoperazione = value;
                OnPropertyChanged("DataOperazione");
            }
        }
        /// <summary>
        /// The declared digit limits do not change what the setter stores. For example, 0.4 is kept
        /// and passes the zero check, since it is not equal to 0.
        /// </summary>
        [CifreIntere(11)]
        [CifreDecimali(0)]
        public decimal Importo
        {
            get { return importo; }
            set
            {
                importo = value;
                OnPropertyChanged("Importo");
            }
        }
        [LunghezzaMax(1)]
        public string NoleggioLeasing
        {
            get { return noleggioleasing; }
            set
            {
                noleggioleasing = value;
                OnPropertyChanged("NoleggioLeasing");
            }
        }
        [LunghezzaMax(1)]
        public string Provenienza
        {
            get { return provenienza; }
            set
            {
                provenienza = value;
                OnPropertyChanged("Provenienza");
            }
        }
        [CifreIntere(8)]
        public int? NumeroModulo
        {
            get { return numeromodulo; }
            set
            {
                numeromodulo = value;
                OnPropertyChanged("NumeroModulo");
            }
        }
        #endregion

        #region Validazione per IDataErrorInfo
        //============================
        // IDataErrorInfo
        //============================
        public string Error { get { return null; } }

        /// <summary>
        /// Runs four required checks in sequence, each one lowering IsValid independently. The
        /// message goes only to the requested column.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // Reset before the checks so that the flag follows the current field values.
                IsValid = true;
                string s = "Campo obbligatorio";
                string s1 = null;
                if (IdSpesometro == 0)
                {
                    IsValid = false;
                    if (columnName == "IdSpesometro")
                        s1 = s;
                }
                if (IdClifor == 0)
                {
                    IsValid = false;
                    if (columnName == "IdClifor")
                        s1 = s;
                }
                // new DateTime() equals DateTime.MinValue. DateTime equality compares ticks and
                // ignores Kind, so the default value is flagged whatever its Kind. One tick later
                // on the same day passes the check.
                if (DataOperazione == new DateTime())
                {
                    IsValid = false;
                    if (columnName == "DataOperazione")
                        s1 = s;
                }
                // Decimal comparison ignores scale, so both 0m and 0.00m are reported as missing.
                // Negative amounts pass.
                if (Importo == 0)
                {
                    IsValid = false;
                    if (columnName == "Importo")
                        s1 = s;
                }
                // Example: ids 4 and 8, DataOperazione unset, Importo 50. A call with
                // "DataOperazione" returns the message, a call with "Importo" returns null, and
                // IsValid is false after either call.
                return s1;
            }
        }
        #endregion

        #region Property campi Query
        private string ragionprinevane;

        public string RagionprineVane
        {
            get { return ragionprinevane; }
            set
            {
                ragionprinevane = value;
                OnPropertyChanged("RagionprineVane");
            }
        }
        #endregion
    }

    /// <summary>
    /// Record with dates, a document number, a leasing field and nullable amounts. The indexer
    /// requires only the two ids.
    /// </summary>
    public class Spesometrofn : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private int idspesometro;
        private int idclifor;
        private DateTime? datadocumento;
        private DateTime? dataregistrazione;
        private string numerodocumento;
        /// <summary>
        /// One-character limit declared on the property. The setter keeps any string, including
        /// null.
        /// </summary>
        private string noleggioleasing;
        private decimal? importo;
        private decimal? imposta;
        private string provenienza;
        private int? numeromodulo;

        #region Property Campi Tabella
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        public int IdSpesometro
        {
            get { return idspesometro; }
            set
            {
                idspesometro = value;
                OnPropertyChanged("IdSpesometro");
            }
        }
        public int IdClifor
        {
            get { return idclifor; }
            set
            {
                idclifor = value;
                OnPropertyChanged("IdClifor");
            }
        }
        public DateTime? DataDocumento
        {
            get { return datadocumento; }
            set
            {
                datadocumento = value;
                OnPropertyChanged("DataDocumento");
            }
        }
        public DateTime? DataRegistrazione
        {
            get { return dataregistrazione; }
            set
            {
                dataregistrazione = value;
                OnPropertyChanged("DataRegistrazione");
            }
        }
        /// <summary>
        /// A 15-character limit is declared but not enforced by this setter.
        /// </summary>
        [LunghezzaMax(15)]
        public string NumeroDocumento
        {
            get { return numerodocumento; }
            set
            {
                numerodocumento = value;
                OnPropertyChanged("NumeroDocumento");
            }
        }
        [LunghezzaMax(1)]
        public string NoleggioLeasing
        {
            get { return noleggioleasing; }
            set
            {
                noleggioleasing = value;
                OnPropertyChanged("NoleggioLeasing");
            }
        }
        [CifreIntere(11)]
        [CifreDecimali(0)]
        public decimal? Importo
        {
            get { return importo; }
            set
            {
                importo = value;
                OnPropertyChanged("Importo");
            }
        }
        [CifreIntere(11)]
        [CifreDecimali(0)]
        public decimal? Imposta
        {
            get { return imposta; }
            set
            {
                imposta = value;
                OnPropertyChanged("Imposta");
            }
        }
        [LunghezzaMax(1)]
        public string Provenienza
        {
            get { return provenienza; }
            set
            {
                provenienza = value;
                OnPropertyChanged("Provenienza");
            }
        }
        [CifreIntere(8)]
        public int? NumeroModulo
        {
            get { return numeromodulo; }
            set
            {
                numeromodulo = value;
                OnPropertyChanged("NumeroModulo");
            }
        }
        #endregion

        #region Validazione per IDataErrorInfo
        //============================
        // IDataErrorInfo
        //============================
        public string Error { get { return null; } }

        /// <summary>
        /// Same two-id validation. All other fields return null, whatever their content.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // Reset IsValid so that each call recomputes it from the current ids.
                IsValid = true;
                string s = "Campo obbligatorio";
                string s1 = null;
                if (IdSpesometro == 0)
                {
                    IsValid = false;
                    if (columnName == "IdSpesometro")
                        s1 = s;
                }
                if (IdClifor == 0)
                {
                    IsValid = false;
                    if (columnName == "IdClifor")
                        s1 = s;
                }
                // At most one assignment to s1 can happen per call, because columnName matches at
                // most one of the two names.
                return s1;
            }
        }
        #endregion

        #region Property campi Query
        private string ragionprinevane;

        /// <summary>
        /// Last query-side property. Like every other setter in this file, it notifies under the
        /// exact name literal.
        /// </summary>
        public string RagionprineVane
        {
            get { return ragionprinevane; }
            set
            {
                ragionprinevane = value;
                OnPropertyChanged("RagionprineVane");
            }
        }
        #endregion
    }
}
