/*
 * Holds the record types the program moves between storage and its screens. They come in two
 * kinds: plain classes with auto-properties (ClientiFornitori, Cassa, Cassaiva), and classes
 * deriving from ZENRELORModel. The ZENRELORModel classes with explicit properties keep each value
 * in a private field and call the inherited OnPropertyChanged with the property name on every set.
 * Raccordoredditi, Spesometro and Spesometrofa also implement IDataErrorInfo. Their indexer
 * rechecks every required field on each call, updates the inherited IsValid as it goes, and
 * returns a message only for the column it was asked about. Spesometro is a parent record holding
 * one collection per quadro plus a single QuadroTA, and Cassa holds its VAT lines in ListaIva.
 */
using System;
using System.ComponentModel;
using System.ComponentModel.DataAnnotations.Schema;
using System.Windows;
using System.Runtime.CompilerServices;
using System.ComponentModel.DataAnnotations;
using Libreria;
using System.Collections.ObjectModel;


namespace ComunicazionePolivalente.Model
{
    /// <summary>
    /// Plain class with no base type, so assigning a property notifies nobody and no validation
    /// runs. The non-nullable members Id, IdAnagrafica and Codice default to 0 and the three
    /// swCentroCosto flags default to false. The nullable ones stay null when the source gives no
    /// value.
    /// </summary>
    public class ClientiFornitori
    {
        #region Properties
        public int Id { get; set; }
        public int IdAnagrafica { get; set; }
        public string RagionprineVane { get; set; }
        public int Codice { get; set; }
        public string RicercaBreve { get; set; }
        public string CodiceFiscale { get; set; }
        public string PartitaIva { get; set; }
        public string DescrizioneInterna { get; set; }
        /// <summary>
        /// This is int? here but short? in Raccordoredditi. Copying one into the other therefore
        /// needs an explicit cast, and short only holds -32768 to 32767.
        /// </summary>
        public int? IdSettoreAttivita { get; set; }
        public bool swCentroCostoCliente { get; set; }
        public bool swCentroCostoFornitore { get; set; }
        public bool swCentroCostoSocio { get; set; }
        public string TipoBlackList { get; set; }
        public string CondizionePagamento { get; set; }
        public string Telefono { get; set; }
        public string Nazione { get; set; }
        public short? IdRegione { get; set; }
        public short? IdProvincia { get; set; }
        public string Zona { get; set; }
        public string Email { get; set; }
        public int? htlTipoCliente { get; set; }
        public int? htlTipoRapporto { get; set; }
        public string htlColoreTableau { get; set; }
        public bool? htlswTassaSoggiorno { get; set; }
        public int? htlCanale { get; set; }
        public bool? swSchedaRiepilogativa { get; set; }
        public bool? swSpesometro { get; set; }

        #endregion
    }

    /// <summary>
    /// Change-notifying row whose indexer makes IdVoceReddito, TipoOperazione and
    /// TipoImportoPianoconti required. Every other property is optional as far as this class is
    /// concerned.
    /// </summary>
    public class Raccordoredditi : ZENRELORModel, System.ComponentModel.IDataErrorInfo
    {
        /// <summary>
        /// Each private field backs the property of the same name. Assign through the property:
        /// writing a field directly skips OnPropertyChanged, yet the next indexer call will still
        /// judge the new value.
        /// </summary>
        private int id;

        private int idvocereddito;

        private int? idschedacontabile;

        private string codiceiva;

        private string tipoclifor;

        private short? idsettoreattivita;

        private int? idtassonomiabilanci;

        private string tipooperazione;

        private string tipoimportopianoconti;

        private string sottoconto;

        private string attivita;

        private string bilanciocee;

        public int Id
        {
            get { return id; }
            // OnPropertyChanged is called on every assignment, even when the value is unchanged.
            // The literal must stay identical to the property name, because it is a plain string
            // and a rename does not update it.
            set { id = value; OnPropertyChanged("Id"); }
        }

        public int IdVoceReddito
        {
            get { return idvocereddito; }
            set { idvocereddito = value; OnPropertyChanged("IdVoceReddito"); }
        }

        public int? IdSchedaContabile
        {
            get { return idschedacontabile; }
            set { idschedacontabile = value; OnPropertyChanged("IdSchedaContabile"); }
        }

        /// <summary>
        /// The setter stores strings of any length. Nothing in this class reads the LunghezzaMax
        /// attribute, so any length check happens wherever that attribute is read.
        /// </summary>
        [LunghezzaMax(10)]
        public string CodiceIva
        {
            get { return codiceiva; }
            set { codiceiva = value; OnPropertyChanged("CodiceIva"); }
        }

        [LunghezzaMax(1)]
        public string TipoClifor
        {
            get { return tipoclifor; }
            set { tipoclifor = value; OnPropertyChanged("TipoClifor"); }
        }

        public short? IdSettoreAttivita
        {
            get { return idsettoreattivita; }
            set { idsettoreattivita = value; OnPropertyChanged("IdSettoreAttivita"); }
        }

        public int? IdTassonomiaBilanci
        {
            get { return idtassonomiabilanci; }
            set { idtassonomiabilanci = value; OnPropertyChanged("IdTassonomiaBilanci"); }
        }

        [LunghezzaMax(2)]
        public string TipoOperazione
        {
            get { return tipooperazione; }
            set { tipooperazione = value; OnPropertyChanged("TipoOperazione"); }
        }

        [LunghezzaMax(2)]
        public string TipoImportoPianoconti
        {
            get { return tipoimportopianoconti; }
            set { tipoimportopianoconti = value; OnPropertyChanged("TipoImportoPianoconti"); }
        }

        /// <summary>
        /// Always null, so no object-level error is ever reported. Only the per-column messages
        /// from the indexer reach a binding.
        /// </summary>
        public string Error
        { get { return null; } }

        /// <summary>
        /// Every call runs all three required-field checks, whatever column is asked for. Example:
        /// with IdVoceReddito 0, TipoOperazione "A" and TipoImportoPianoconti null, asking for
        /// "TipoOperazione" returns null. Asking for "IdVoceReddito" or "TipoImportoPianoconti"
        /// returns "Campo obbligatorio". After any of those calls, IsValid is false.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // IsValid is reset first so a failure from an earlier call does not linger. Each
                // check can only lower it, so after any single call it describes the whole object,
                // not just the requested column.
                IsValid = true;
                string error = "Campo obbligatorio";
                string errormessage = null;

                // Zero counts as missing because it is the default of an unset int. A genuine id
                // of 0 would therefore also be rejected.
                if (IdVoceReddito == 0)
                {
                    IsValid = false;
                    if (columnName == "IdVoceReddito")
                        errormessage = error;
                }

                // IsNullOrEmpty lets whitespace through, so a value of " " passes as present.
                if (String.IsNullOrEmpty(TipoOperazione))
                {
                    IsValid = false;
                    if (columnName == "TipoOperazione")
                        errormessage = error;
                }

                if (String.IsNullOrEmpty(TipoImportoPianoconti))
                {
                    IsValid = false;
                    if (columnName == "TipoImportoPianoconti")
                        errormessage = error;
                }

                // Null tells the binding the requested column is fine, even when IsValid has just
                // been set to false because of another column.
                return errormessage;
            }
        }


        /// <summary>
        /// Sottoconto, Attivita and BilancioCee have no length attribute and are not checked by the
        /// indexer, so any value, including null, is accepted.
        /// </summary>
        public string Sottoconto
        {
            get { return sottoconto; }
            set { sottoconto = value; OnPropertyChanged("Sottoconto"); }
        }

        public string Attivita
        {
            get { return attivita; }
            set { attivita = value; OnPropertyChanged("Attivita"); }
        }

        public string BilancioCee
        {
            get { return bilanciocee; }
            set { bilanciocee = value; OnPropertyChanged("BilancioCee"); }
        }

    }

    /// <summary>
    /// Change-notifying search-result row. It has no IDataErrorInfo, so nothing in this class ever
    /// sets IsValid.
    /// </summary>
    public class ListaRicerca : ZENRELORModel
    {
        private int id;

        private string tipoquadro;

        private DateTime? dataregistrazione;

        private DateTime? datadocumento;

        private string numerodocumento;

        /// <summary>
        /// Unlike the nullable dates, the two operation counts are plain int and read 0 when unset.
        /// An absent count and a zero count therefore look the same.
        /// </summary>
        private int operazioniattive;

        private int operazionipassive;

        private bool? swnonresidenti;

        private bool? swacqnonresidenti;

        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        public string TipoQuadro
        {
            get { return tipoquadro; }
            set { tipoquadro = value; OnPropertyChanged("TipoQuadro"); }
        }

        public DateTime? DataRegistrazione
        {
            get { return dataregistrazione; }
            set { dataregistrazione = value; OnPropertyChanged("DataRegistrazione"); }
        }

        public DateTime? DataDocumento
        {
            get { return datadocumento; }
            set { datadocumento = value; OnPropertyChanged("DataDocumento"); }
        }

        public string NumeroDocumento
        {
            get { return numerodocumento; }
            set { numerodocumento = value; OnPropertyChanged("NumeroDocumento"); }
        }

        public int OperazioniAttive
        {
            get { return operazioniattive; }
            set { operazioniattive = value; OnPropertyChanged("OperazioniAttive"); }
        }

        public int OperazioniPassive
        {
            get { return operazionipassive; }
            set { operazionipassive = value; OnPropertyChanged("OperazioniPassive"); }
        }

        /// <summary>
        /// Null, true and false are three distinct states, and null is the starting value of both
        /// flags.
        /// </summary>
        public bool? swNonResidenti
        {
            get { return swnonresidenti; }
            set { swnonresidenti = value; OnPropertyChanged("swNonResidenti"); }
        }

        public bool? swAcqNonResidenti
        {
            get { return swacqnonresidenti; }
            set { swacqnonresidenti = value; OnPropertyChanged("swAcqNonResidenti"); }
        }
    }

    /// <summary>
    /// Derives from ZENRELORModel but uses auto-properties, so none of these setters calls
    /// OnPropertyChanged. Values changed after a view has read them are not announced.
    /// </summary>
    public class Elenco : ZENRELORModel
    {
        public string Quadro { get; set; }
        public int CodiceClifor { get; set; }
        public bool? swDocumentoRiepilogativo { get; set; }
        public bool? swOperazioniNonResidenti { get; set; }
        public bool? swAcquistiServizi { get; set; }
        public string Noleggio { get; set; }
        public bool? swIvaNonEsposta { get; set; }
        public bool? swAutoFattura { get; set; }
        public bool? swReverseCharge { get; set; }
        public DateTime? DataRegistrazione { get; set; }
        public DateTime? DataDocumento { get; set; }
        public String NumeroFattura { get; set; }
        /// <summary>
        /// The counts and amounts are nullable so a missing total can be told apart from zero. C#
        /// lifted arithmetic turns any sum with a null into null: for example, AttiveImponibile
        /// 100m plus a null AttiveImponibileNote gives null, not 100m.
        /// </summary>
        public int? AttiveNumeroOperazioni { get; set; }
        public decimal? AttiveImponibile { get; set; }
        public decimal? AttiveImposta { get; set; }
        public decimal? AttiveImpostaNonEsposta { get; set; }
        public decimal? AttiveImponibileNote { get; set; }
        public decimal? AttiveImpostaNote { get; set; }
        public int? PassiveNumeroOperazioni { get; set; }
        public decimal? PassiveImponibile { get; set; }
        public decimal? PassiveImposta { get; set; }
        public decimal? PassiveImpostaNonEsposta { get; set; }
        public decimal? PassiveImponibileNote { get; set; }
        public decimal? PassveImpostaNote { get; set; }
    }


    /// <summary>
    /// A single message string. The auto-property means no change notification even though it
    /// derives from ZENRELORModel.
    /// </summary>
    public class ElencoMessaggi: ZENRELORModel
    {
        public string Messaggio { get; set; }
    }


    #region IMPORTAZIONE DA CASSA
    /// <summary>
    /// This is a receipt imported from the cash register. It does not derive from ZENRELORModel, so
    /// it has no change notification and no IsValid. DataDocumento and DataRegistrazione are
    /// non-nullable and default to DateTime.MinValue when unset.
    /// </summary>
    public class Cassa
    {
        public int Id { get; set; }
        public string TipoDocumento { get; set; }
        public DateTime DataDocumento { get; set; }
        public int NumeroDocumento { get; set; }
        /// <summary>
        /// Sezionale and NumeroCassa are byte, so values must lie between 0 and 255. A wider source
        /// value needs a checked conversion before it is stored here.
        /// </summary>
        public byte Sezionale { get; set; }
        public byte NumeroCassa { get; set; }
        public int? IdAnagraficaIntestatario { get; set; }
        public int? IdAnagraficaReferente { get; set; }
        public int? IdCliente { get; set; }
        public bool? swDifferito { get; set; }
        public decimal? ImportoDifferito { get; set; }
        public string Camera { get; set; }
        public short? NumeroOspiti { get; set; }
        public string TipoFatturazione { get; set; }
        public string NumeroFiscale { get; set; }
        public string TipoCalcolo { get; set; }
        public string Utente { get; set; }
        public DateTime DataRegistrazione { get; set; }
        /// <summary>
        /// Byte again, so NumeroGratuita is capped at 255, and null means no value was supplied.
        /// </summary>
        public byte? NumeroGratuita { get; set; }
        public decimal? Sconto { get; set; }
        public decimal? TotaleDocumento { get; set; }
        public decimal? ScontoCassa { get; set; }
        public decimal? CorrispettivoNonPagato { get; set; }
        public DateTime? DataArrivo { get; set; }
        public DateTime? DataPartenza { get; set; }
        public byte? ContoAcconto { get; set; }
        public string Note { get; set; }
        public decimal? TassaSoggiorno { get; set; }
        /// <summary>
        /// Non-nullable, so an unset IdStrutturaRicettiva reads 0 rather than null.
        /// </summary>
        public int IdStrutturaRicettiva { get; set; }
        public string Provenienza { get; set; }
        public int? IdPrenotazioni { get; set; }
        public string Descrizione { get; set; }
        public int? IdComponentePagante { get; set; }
        public decimal? ServizioPercentuale { get; set; }
        public decimal? Servizio { get; set; }
        public decimal? ScontoPercentuale { get; set; }
        public int? CopertiNumero { get; set; }
        public decimal? CopertiImporto { get; set; }

        /// <summary>
        /// Not initialised by the class, so ListaIva is null until assigned. Code must create the
        /// collection before adding Cassaiva lines to it.
        /// </summary>
        public ObservableCollection<Cassaiva> ListaIva { get; set; }
    }

    /// <summary>
    /// VAT line kept in Cassa.ListaIva. Adding a line to that collection does not fill IdCassa, so
    /// it has to be set explicitly on each line.
    /// </summary>
    public class Cassaiva
    {
        public int Id { get; set; }
        public int IdCassa { get; set; }
        public string CodiceIva { get; set; }
        /// <summary>
        /// Imponibile is non-nullable and reads 0 when unset, while Imposta may be null. Sums over
        /// Imposta therefore need to handle null lines.
        /// </summary>
        public Decimal Imponibile { get; set; }
        public decimal? Imposta { get; set; }
    }


    #endregion

    #region SPESOMETRO

    /// <summary>
    /// Parent record that gathers the quadro rows in one collection per quadro type, plus one
    /// QuadroTA object. The indexer requires IdAzienda, Anno and TipoSpesometro. The list and
    /// description properties declared after it are not validated.
    /// </summary>
    public class Spesometro : ZENRELORModel, System.ComponentModel.IDataErrorInfo
    {
        private int id;

        private int idazienda;

        private int anno;

        private string tipospesometro;

        private string periodo;

        private bool? swmodellofa;

        private bool? swmodellosa;

        private bool? swmodellobl;

        private bool? swmodellofe;

        private bool? swmodellofr;

        private bool? swmodellone;

        private bool? swmodellonr;

        private bool? swmodellodf;

        private bool? swmodellofn;

        private bool? swmodellose;

        private bool? swmodellotu;

        private bool? swmodellota;

        private int? idstudio;

        private string impegnotrasmettere;

        private DateTime? dataimpegno;

        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        public int IdAzienda
        {
            get { return idazienda; }
            set { idazienda = value; OnPropertyChanged("IdAzienda"); }
        }

        /// <summary>
        /// The CifreIntere attribute is not read in this class. The indexer only rejects 0, so any
        /// other int, such as 20245, is stored and passes.
        /// </summary>
        [CifreIntere(4)]
        public int Anno
        {
            get { return anno; }
            set { anno = value; OnPropertyChanged("Anno"); }
        }

        [LunghezzaMax(1)]
        public string TipoSpesometro
        {
            get { return tipospesometro; }
            set { tipospesometro = value; OnPropertyChanged("TipoSpesometro"); }
        }

        [LunghezzaMax(2)]
        public string Periodo
        {
            get { return periodo; }
            set { periodo = value; OnPropertyChanged("Periodo"); }
        }

        /// <summary>
        /// Each swModello flag is stored independently. Setting one does not create, clear or check
        /// the matching ListaQuadro collection or QuadroTA.
        /// </summary>
        public bool? swModelloFA
        {
            get { return swmodellofa; }
            set { swmodellofa = value; OnPropertyChanged("swModelloFA"); }
        }

        public bool? swModelloSA
        {
            get { return swmodellosa; }
            set { swmodellosa = value; OnPropertyChanged("swModelloSA"); }
        }

        public bool? swModelloBL
        {
            get { return swmodellobl; }
            set { swmodellobl = value; OnPropertyChanged("swModelloBL"); }
        }

        public bool? swModelloFE
        {
            get { return swmodellofe; }
            set { swmodellofe = value; OnPropertyChanged("swModelloFE"); }
        }

        public bool? swModelloFR
        {
            get { return swmodellofr; }
            set { swmodellofr = value; OnPropertyChanged("swModelloFR"); }
        }

        public bool? swModelloNE
        {
            get { return swmodellone; }
            set { swmodellone = value; OnPropertyChanged("swModelloNE"); }
        }

        public bool? swModelloNR
        {
            get { return swmodellonr; }
            set { swmodellonr = value; OnPropertyChanged("swModelloNR"); }
        }

        public bool? swModelloDF
        {
            get { return swmodellodf; }
            set { swmodellodf = value; OnPropertyChanged("swModelloDF"); }
        }

        public bool? swModelloFN
        {
            get { return swmodellofn; }
            set { swmodellofn = value; OnPropertyChanged("swModelloFN"); }
        }

        public bool? swModelloSE
        {
            get { return swmodellose; }
            set { swmodellose = value; OnPropertyChanged("swModelloSE"); }
        }

        public bool? swModelloTU
        {
            get { return swmodellotu; }
            set { swmodellotu = value; OnPropertyChanged("swModelloTU"); }
        }

        public bool? swModelloTA
        {
            get { return swmodellota; }
            set { swmodellota = value; OnPropertyChanged("swModelloTA"); }
        }

        public int? IdStudio
        {
            get { return idstudio; }
            set { idstudio = value; OnPropertyChanged("IdStudio"); }
        }

        /// <summary>
        /// Limited to one character by attribute only. The setter stores whatever it is given, and
        /// the indexer does not check this property.
        /// </summary>
        [LunghezzaMax(1)]
        public string ImpegnoTrasmettere
        {
            get { return impegnotrasmettere; }
            set { impegnotrasmettere = value; OnPropertyChanged("ImpegnoTrasmettere"); }
        }

        public DateTime? DataImpegno
        {
            get { return dataimpegno; }
            set { dataimpegno = value; OnPropertyChanged("DataImpegno"); }
        }

        public string Error
        { get { return null; } }

        /// <summary>
        /// All three checks run on every call. Example: with IdAzienda 5, Anno 0 and TipoSpesometro
        /// "A", asking for "Anno" returns "Campo obbligatorio" and asking for "IdAzienda" returns
        /// null. IsValid is false after either call.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // Reset before the checks so IsValid reflects the current values only; any failing
                // check below sets it back to false.
                IsValid = true;
                string error = "Campo obbligatorio";
                string errormessage = null;

                if (IdAzienda == 0)
                {
                    IsValid = false;
                    if (columnName == "IdAzienda")
                        errormessage = error;
                }

                // Only 0 counts as missing; the four-digit limit from the attribute is not applied
                // here.
                if (Anno == 0)
                {
                    IsValid = false;
                    if (columnName == "Anno")
                        errormessage = error;
                }

                // Null or empty fails, but a whitespace string passes the check.
                if (String.IsNullOrEmpty(TipoSpesometro))
                {
                    IsValid = false;
                    if (columnName == "TipoSpesometro")
                        errormessage = error;
                }


                // Returns the message only when the failing field is the one requested. Failures
                // in other fields show up solely through IsValid.
                return errormessage;
            }
        }

        /// <summary>
        /// Not validated and not derived from TipoSpesometro. Nothing in the class keeps the
        /// description in step when TipoSpesometro changes.
        /// </summary>
        private string descrizionetipospesometro;

        public string DescrizioneTipoSpesometro
        {
            get { return descrizionetipospesometro; }
            set { descrizionetipospesometro = value; OnPropertyChanged("DescrizioneTipoSpesometro"); }
        }


        /// <summary>
        /// The collections start null. The setter notifies only when a whole collection is
        /// replaced; Add and Remove raise the collection's own CollectionChanged, not a property
        /// change for ListaQuadroFA.
        /// </summary>
        private ObservableCollection<Spesometrofa> listaquadrofa;

        public ObservableCollection<Spesometrofa> ListaQuadroFA
        {
            get { return listaquadrofa; }
            set { listaquadrofa = value; OnPropertyChanged("ListaQuadroFA"); }
        }

        

        private ObservableCollection<Spesometrosa> listaquadrosa;

        public ObservableCollection<Spesometrosa> ListaQuadroSA
        {
            get { return listaquadrosa; }
            set { listaquadrosa = value; OnPropertyChanged("ListaQuadroSA"); }
        }

        private ObservableCollection<Spesometrobl> listaquadrobl;

        public ObservableCollection<Spesometrobl> ListaQuadroBL
        {
            get { return listaquadrobl; }
            set { listaquadrobl = value; OnPropertyChanged("ListaQuadroBL"); }
        }

        private ObservableCollection<Spesometrofe> listaquadrofe;

        public ObservableCollection<Spesometrofe> ListaQuadroFE
        {
            get { return listaquadrofe; }
            set { listaquadrofe = value; OnPropertyChanged("ListaQuadroFE"); }
        }

        private ObservableCollection<Spesometrofr> listaquadrofr;

        public ObservableCollection<Spesometrofr> ListaQuadroFR
        {
            get { return listaquadrofr; }
            set { listaquadrofr = value; OnPropertyChanged("ListaQuadroFR"); }
        }

        private ObservableCollection<Spesometrone> listaquadrone;

        public ObservableCollection<Spesometrone> ListaQuadroNE
        {
            get { return listaquadrone; }
            set { listaquadrone = value; OnPropertyChanged("ListaQuadroNE"); }
        }


        private ObservableCollection<Spesometronr> listaquadronr;

        public ObservableCollection<Spesometronr> ListaQuadroNR
        {
            get { return listaquadronr; }
            set { listaquadronr = value; OnPropertyChanged("ListaQuadroNR"); }
        }


        private ObservableCollection<Spesometrodf> listaquadrodf;

        public ObservableCollection<Spesometrodf> ListaQuadroDF
        {
            get { return listaquadrodf; }
            set { listaquadrodf = value; OnPropertyChanged("ListaQuadroDF"); }
        }


        private ObservableCollection<Spesometrofn> listaquadrofn;

        public ObservableCollection<Spesometrofn> ListaQuadroFN
        {
            get { return listaquadrofn; }
            set { listaquadrofn = value; OnPropertyChanged("ListaQuadroFN"); }
        }

        private ObservableCollection<Spesometrose> listaquadrose;

        public ObservableCollection<Spesometrose> ListaQuadroSE
        {
            get { return listaquadrose; }
            set { listaquadrose = value; OnPropertyChanged("ListaQuadroSE"); }
        }

        private ObservableCollection<Spesometrotu> listaquadrotu;

        public ObservableCollection<Spesometrotu> ListaQuadroTU
        {
            get { return listaquadrotu; }
            set { listaquadrotu = value; OnPropertyChanged("ListaQuadroTU"); }
        }

        /// <summary>
        /// A single object rather than a collection, unlike the other quadri. It is null until
        /// assigned.
        /// </summary>
        private Spesometrota quadrota;

        public Spesometrota QuadroTA
        {
            get { return quadrota; }
            set { quadrota = value; OnPropertyChanged("QuadroTA"); }
        }

    }

    /// <summary>
    /// Row type held in Spesometro.ListaQuadroFA. The indexer requires IdSpesometro and IdClifor.
    /// Count and amount fields carry digit-limit attributes that this class itself does not apply.
    /// </summary>
    public class Spesometrofa : ZENRELORModel, System.ComponentModel.IDataErrorInfo
    {
        private int id;

        private int idspesometro;

        private int idclifor;

        private bool? swdocumentoriepilogativo;

        private int? numerooperazioniattive;

        private int? numerooperazionipassive;

        private string noleggioleasing;

        private decimal? attivetotaleoperazioni;

        private decimal? attivetotaleimposta;

        private decimal? attiveoperazioniivanonesposta;

        private decimal? attivenotevariazionedebito;

        private decimal? attiveimpostanotevariazionedebito;

        private decimal? passivetotaleoperazioni;

        private decimal? passivetotaleimposta;

        private decimal? passiveoperazioniivanonesposta;

        private decimal? passivenotevariazionecredito;

        private decimal? passiveimpostanotevariazionecredito;

        private string provenienza;

        private int? numeromodulo;

        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        public int IdSpesometro
        {
            get { return idspesometro; }
            set { idspesometro = value; OnPropertyChanged("IdSpesometro"); }
        }

        public int IdClifor
        {
            get { return idclifor; }
            set { idclifor = value; OnPropertyChanged("IdClifor"); }
        }

        public bool? swDocumentoRiepilogativo
        {
            get { return swdocumentoriepilogativo; }
            set { swdocumentoriepilogativo = value; OnPropertyChanged("swDocumentoRiepilogativo"); }
        }

        /// <summary>
        /// Nullable count, with the six-digit limit given only by attribute. The setter accepts any
        /// int, and null means no count was supplied.
        /// </summary>
        [CifreIntere(6)]
        public int? NumeroOperazioniAttive
        {
            get { return numerooperazioniattive; }
            set { numerooperazioniattive = value; OnPropertyChanged("NumeroOperazioniAttive"); }
        }

        [CifreIntere(6)]
        public int? NumeroOperazioniPassive
        {
            get { return numerooperazionipassive; }
            set { numerooperazionipassive = value; OnPropertyChanged("NumeroOperazioniPassive"); }
        }

        [LunghezzaMax(1)]
        public string NoleggioLeasing
        {
            get { return noleggioleasing; }
            set { noleggioleasing = value; OnPropertyChanged("NoleggioLeasing"); }
        }

        /// <summary>
        /// Declared as whole numbers of up to eleven digits. The setter still stores a value such
        /// as 12.5m unchanged, so rounding must happen before assignment or wherever the attributes
        /// are read.
        /// </summary>
        [CifreIntere(11)]
        [CifreDecimali(0)]
        public decimal? AttiveTotaleOperazioni
        {
            get { return attivetotaleoperazioni; }
            set { attivetotaleoperazioni = value; OnPropertyChanged("AttiveTotaleOperazioni"); }
        }

        [CifreIntere(11)]
        [CifreDecimali(0)]
        public decimal? AttiveTotaleImposta
        {
            get { return attivetotaleimposta; }
            set { attivetotaleimposta = value; OnPropertyChanged("AttiveTotaleImposta"); }
        }

        [CifreIntere(11)]
        [CifreDecimali(0)]
        public decimal? AttiveOperazioniIvaNonEsposta
        {
            get { return attiveoperazioniivanonesposta; }
            set { attiveoperazioniivanonesposta = value; OnPropertyChanged("AttiveOperazioniIvaNonEsposta"); }
        }

        [CifreIntere(11)]
        [CifreDecimali(0)]
        public decimal? AttiveNoteVariazioneDebito
        {
            get { return attivenotevariazionedebito; }
            set { attivenotevariazionedebito = value; OnPropertyChanged("AttiveNoteVariazioneDebito"); }
        }

        [CifreIntere(11)]
        [CifreDecimali(0)]
        public decimal? AttiveImpostaNoteVariazioneDebito
        {
            get { return attiveimpostanotevariazionedebito; }
            set { attiveimpostanotevariazionedebito = value; OnPropertyChanged("AttiveImpostaNoteVariazioneDebito"); }
        }

        /// <summary>
        /// The passive amounts follow the same pattern as the active ones above: nullable decimals
        /// with digit-limit attributes that this class does not enforce.
        /// </summary>
        [CifreIntere(11)]
        [CifreDecimali(0)]
        public decimal? PassiveTotaleOperazioni
        {
            get { return passivetotaleoperazioni; }
            set { passivetotaleoperazioni = value; OnPropertyChanged("PassiveTotaleOperazioni"); }
        }

        [CifreIntere(11)]
        [CifreDecimali(0)]
        public decimal? PassiveTotaleImposta
        {
            get { return passivetotaleimposta; }
            set { passivetotaleimposta = value; OnPropertyChanged("PassiveTotaleImposta"); }
        }

        [CifreIntere(11)]
        [CifreDecimali(0)]
        public decimal? PassiveOperazioniIvaNonEsposta
        {
            get { return passiveoperazioniivanonesposta; }
            set { passiveoperazioniivanonesposta = value; OnPropertyChanged("PassiveOperazioniIvaNonEsposta"); }
        }

        [CifreIntere(11)]
        [CifreDecimali(0)]
        public decimal? PassiveNoteVariazioneCredito
        {
            get { return passivenotevariazionecredito; }
            set { passivenotevariazionecredito = value; OnPropertyChanged("PassiveNoteVariazioneCredito"); }
        }

        [CifreIntere(11)]
        [CifreDecimali(0)]
        public decimal? PassiveImpostaNoteVariazioneCredito
        {
            get { return passiveimpostanotevariazionecredito; }
            set { passiveimpostanotevariazionecredito = value; OnPropertyChanged("PassiveImpostaNoteVariazioneCredito"); }
        }

        [LunghezzaMax(1)]
        public string Provenienza
        {
            get { return provenienza; }
            set { provenienza = value; OnPropertyChanged("Provenienza"); }
        }

        /// <summary>
        /// The eight-digit limit comes from the attribute only; null means no module number has
        /// been assigned.
        /// </summary>
        [CifreIntere(8)]
        public int? NumeroModulo
        {
            get { return numeromodulo; }
            set { numeromodulo = value; OnPropertyChanged("NumeroModulo"); }
        }

        /// <summary>
        /// Always null, so only the per-column messages from the indexer are reported.
        /// </summary>
        public string Error
        { get { return null; } }

        public string this[string columnName]
        {
            get
            {
                // Reset before the checks so IsValid describes the current values; each failing
                // check below sets it to false.
                IsValid = true;
                string error = "Campo obbligatorio";
                string errormessage = null;

                // A row not yet linked to a parent has IdSpesometro 0 and stays invalid until
                // IdSpesometro is set.
                if (IdSpesometro == 0)
                {
                    IsValid = false;
                    if (columnName == "IdSpesometro")
                        errormessage = error;
                }

                // Zero, the unset default, counts as missing, so IdClifor must be non-zero for the
                // row to be valid.
                if (IdClifor == 0)
                {
                    IsValid = false;
                    if (columnName == "IdClifor")
                        errormessage = error;
                }


                // Null unless the requested column is one of the two failing required fields.
                return errormessage;
            }
        }

        /// <summary>
        /// RagionprineVane is declared after the indexer and is not validated. It is a display value
        /// carried alongside IdClifor.
        /// </summary>
        private string ragionprinevane;

        /// <summary>
        /// Setter calls OnPropertyChanged with the literal "RagionprineVane", which must stay
        /// identical to the property name.
        /// </summary>
        public string RagionprineVane
        {
            get { return ragionprinevane; }
            set { ragionprinevane = value; OnPropertyChanged("RagionprineVane"); }
        }

    }

    #endregion

}
