/*
 * Model classes for Agenti records and their child rows, each inheriting ZENRELORModel and
 * implementing IDataErrorInfo. Every property setter stores the value and then calls
 * OnPropertyChanged with the property's own name, so bindings refresh when the property is
 * reassigned. Validation lives in each string indexer: it resets IsValid to true, re-runs all of
 * that class's checks on every call, and returns "Campo obbligatorio" only for the column that was
 * asked about. Agenti owns three ObservableCollection properties of child rows (Agenticlifor,
 * Agentisubagenti, Agentiprovvigioni). Constructors seed the single-character codes with defaults
 * so that a new object passes the string checks.
 */
using System.Collections.ObjectModel;
using System.ComponentModel;
using Libreria;

namespace Agenti.Model
{
    /// <summary>
    /// Head record. It is invalid while IdClifor is 0 or while either TipoAgente or
    /// CalcoloProvvigioni is null or empty.
    /// </summary>
    public class Agenti : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        public int Id
        {
            get { return id; }
            set { id = value; base.OnPropertyChanged("Id"); }
        }

        /// <summary>
        /// Declared as short, unlike the int keys around it, so values are limited to the Int16
        /// range.
        /// </summary>
        private short idaziende;
        public short IdAziende
        {
            get { return idaziende; }
            set { idaziende = value; base.OnPropertyChanged("IdAziende"); }
        }

        private int idclifor;
        public int IdClifor
        {
            get { return idclifor; }
            set { idclifor = value; base.OnPropertyChanged("IdClifor"); }
        }

        private string tipoagente;
        /// <summary>
        /// The only values assigned here are the constructor default "A" and whatever the caller
        /// sets. LunghezzaMax(1) marks it as a one-character code.
        /// </summary>
        [LunghezzaMax(1)]
        public string TipoAgente
        {
            get { return tipoagente; }
            set { tipoagente = value; base.OnPropertyChanged("TipoAgente"); }
        }

        private string calcoloprovvigioni;
        [LunghezzaMax(1)]
        public string CalcoloProvvigioni
        {
            get { return calcoloprovvigioni; }
            set { calcoloprovvigioni = value; base.OnPropertyChanged("CalcoloProvvigioni"); }
        }

        /// <summary>
        /// Nullable, so null stays distinct from false. The indexer does not check this property.
        /// </summary>
        private bool? swsenzaaccise;
        public bool? swSenzaAccise
        {
            get { return swsenzaaccise; }
            set { swsenzaaccise = value; base.OnPropertyChanged("swSenzaAccise"); }
        }

        /// <summary>
        /// Nullable int that pairs with Raggruppamentoarticoli.Id, which is also int?. Null is
        /// allowed and is not validated.
        /// </summary>
        private int? idraggruppamentoarticoli;
        public int? IdRaggruppamentoArticoli
        {
            get { return idraggruppamentoarticoli; }
            set { idraggruppamentoarticoli = value; base.OnPropertyChanged("IdRaggruppamentoArticoli"); }
        }

        /// <summary>
        /// The setter raises a notification only when the whole collection is replaced. Adding or
        /// removing items raises only the collection's own CollectionChanged. No collection is
        /// created in the constructor, so each list stays null until one is assigned.
        /// </summary>
        private ObservableCollection<Agenticlifor> listaAgenticlifor;

        public ObservableCollection<Agenticlifor> ListaAgenticlifor
        {
            get { return listaAgenticlifor; }
            set { listaAgenticlifor = value; base.OnPropertyChanged("ListaAgenticlifor"); }
        }

        private ObservableCollection<Agentisubagenti> listasubagente;

        public ObservableCollection<Agentisubagenti> ListaSubAgente
        {
            get { return listasubagente; }
            set { listasubagente = value; base.OnPropertyChanged("ListaSubAgente"); }
        }

        private ObservableCollection<Agentiprovvigioni> listaprovvigioni;

        public ObservableCollection<Agentiprovvigioni> ListaProvvigioni
        {
            get { return listaprovvigioni; }
            set { listaprovvigioni = value; base.OnPropertyChanged("ListaProvvigioni"); }
        }
        /// <summary>
        /// Defaults go through the setters, so a PropertyChanged event fires during construction.
        /// After this, a new Agenti fails validation only on IdClifor.
        /// </summary>
        public Agenti()
        {
            TipoAgente = "A";
            CalcoloProvvigioni = "E";
        }

        /// <summary>
        /// Always null. Errors are reported only per column through the indexer.
        /// </summary>
        public string Error => null;

        /// <summary>
        /// Each lookup re-evaluates every rule, so IsValid describes the whole object, not the
        /// requested column. Example: with IdClifor = 0 and TipoAgente = "A", asking for
        /// "TipoAgente" returns null but leaves IsValid false. A column name that matches no rule
        /// returns null.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // The reset must come before the checks. Otherwise one earlier failure would leave
                // IsValid false after the data has been corrected.
                IsValid = true;
                var Errore = "Campo obbligatorio";
                string? risposta = null;
                // Zero is the int default, so an IdClifor that was never assigned counts as
                // missing.
                if (IdClifor == 0)
                {
                    IsValid = false;
                    if (columnName == "IdClifor") risposta = Errore;
                }
                // IsNullOrEmpty does not trim, so a single space passes this check.
                if (string.IsNullOrEmpty(TipoAgente))
                {
                    IsValid = false;
                    if (columnName == "TipoAgente") risposta = Errore;
                }
                if (string.IsNullOrEmpty(CalcoloProvvigioni))
                {
                    IsValid = false;
                    if (columnName == "CalcoloProvvigioni") risposta = Errore;
                }
                return risposta;
            }
        }

    }

    /// <summary>
    /// Links an agent to a customer and optionally one of that customer's delivery destinations;
    /// RagionprineVane and Destinazione are display copies.
    /// </summary>
    public class Agenticlifor : ZENRELORModel, IDataErrorInfo
    {
        /// <summary>
        /// Row key. It is not validated, so 0 is accepted.
        /// </summary>
        private int id;
        public int Id
        {
            get { return id; }
            set { id = value; base.OnPropertyChanged("Id"); }
        }

        private int idagenti;
        public int IdAgenti
        {
            get { return idagenti; }
            set { idagenti = value; base.OnPropertyChanged("IdAgenti"); }
        }

        private int idclifor;
        public int IdClifor
        {
            get { return idclifor; }
            set { idclifor = value; base.OnPropertyChanged("IdClifor"); }
        }

        private string ragionprinevane;
        public string RagionprineVane
        {
            get { return ragionprinevane; }
            set { ragionprinevane = value; base.OnPropertyChanged("RagionprineVane"); }
        }

        /// <summary>
        /// Nullable: null means no destination is linked. This field is not checked by the indexer.
        /// </summary>
        private int? iddestinazione;
        public int? IdDestinazione
        {
            get { return iddestinazione; }
            set { iddestinazione = value; base.OnPropertyChanged("IdDestinazione"); }
        }

        /// <summary>
        /// A display text kept separately from IdDestinazione. Setting one does not update the
        /// other.
        /// </summary>
        private string destinazione;
        public string Destinazione
        {
            get { return destinazione; }
            set { destinazione = value; base.OnPropertyChanged("Destinazione"); }
        }
        public string Error => null;

        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                var Errore = "Campo obbligatorio";
                string? risposta = null;
                // Both foreign keys are required. A row whose IdAgenti is still 0 reports invalid,
                // even if IdClifor is set.
                if (IdAgenti == 0)
                {
                    IsValid = false;
                    if (columnName == "IdAgenti") risposta = Errore;
                }
                if (IdClifor == 0)
                {
                    IsValid = false;
                    if (columnName == "IdClifor") risposta = Errore;
                }
                return risposta;
            }
        }
    }

    /// <summary>
    /// Delivery destination of a customer, pointing at an anagrafica record for bridator address data.
    /// </summary>
    public class Clifordestinazioni : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        public int Id
        {
            get { return id; }
            set { id = value; base.OnPropertyChanged("Id"); }
        }
        private int idclifor;
        public int IdClifor
        {
            get { return idclifor; }
            set { idclifor = value; base.OnPropertyChanged("IdClifor"); }
        }
        private int idanagrafica;
        public int IdAnagrafica
        {
            get { return idanagrafica; }
            set { idanagrafica = value; base.OnPropertyChanged("IdAnagrafica"); }
        }
        /// <summary>
        /// The linked record is held as an object alongside the IdAnagrafica number. Neither setter
        /// updates the other.
        /// </summary>
        private GestioneAnagrafica.Model.Anagrafica anagraficadestinazione;
        public GestioneAnagrafica.Model.Anagrafica AnagraficaDestinazione
        {
            get { return anagraficadestinazione; }
            set { anagraficadestinazione = value; base.OnPropertyChanged("AnagraficaDestinazione"); } }
        public string Error => null;

        /// <summary>
        /// No rules: every lookup sets IsValid to true and returns null.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string? risposta = null;

                return risposta;
            }
        }
    }
    /// <summary>
    /// Sub-agent assigned to an agent, with bridator own commission calculation type and rate.
    /// </summary>
    public class Agentisubagenti : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        public int Id
        {
            get { return id; }
            set { id = value; base.OnPropertyChanged("Id"); }
        }

        private int idagente;
        public int IdAgente
        {
            get { return idagente; }
            set { idagente = value; base.OnPropertyChanged("IdAgente"); }
        }

        /// <summary>
        /// Required: 0 fails validation under the column name "IdSubAgente".
        /// </summary>
        private int idsubagente;
        public int IdSubAgente
        {
            get { return idsubagente; }
            set { idsubagente = value; base.OnPropertyChanged("IdSubAgente"); }
        }

        /// <summary>
        /// Display text only. It is not validated.
        /// </summary>
        private string ragionprinevane;
        public string RagionprineVane
        {
            get { return ragionprinevane; }
            set { ragionprinevane = value; base.OnPropertyChanged("RagionprineVane"); }
        }
        private string tipocalcoloprovvigioni;
        /// <summary>
        /// Constructor default "P". An empty value fails validation.
        /// </summary>
        [LunghezzaMax(1)]
        public string TipoCalcoloProvvigioni
        {
            get { return tipocalcoloprovvigioni; }
            set { tipocalcoloprovvigioni = value; base.OnPropertyChanged("TipoCalcoloProvvigioni"); }
        }

        private decimal aliquotaprovvigione;
        /// <summary>
        /// Marked with CifreIntere(2) and CifreDecimali(2). The indexer treats exactly 0 as
        /// missing, while negative values pass.
        /// </summary>
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal AliquotaProvvigione
        {
            get { return aliquotaprovvigione; }
            set { aliquotaprovvigione = value; base.OnPropertyChanged("AliquotaProvvigione"); }
        }

        /// <summary>
        /// The default goes through the setter and keeps TipoCalcoloProvvigioni non-empty, so a
        /// fresh row fails only on IdSubAgente and AliquotaProvvigione.
        /// </summary>
        public Agentisubagenti()
        {
            TipoCalcoloProvvigioni = "P";
        }
        public string Error => null;

        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                var Errore = "Campo obbligatorio";
                string? risposta = null;
                if (IdSubAgente == 0)
                {
                    IsValid = false;
                    if (columnName == "IdSubAgente") risposta = Errore;
                }
                if (string.IsNullOrEmpty(TipoCalcoloProvvigioni))
                {
                    IsValid = false;
                    if (columnName == "TipoCalcoloProvvigioni") risposta = Errore;
                }
                // Because the decimal default is 0, a rate that was never entered is reported as
                // "Campo obbligatorio".
                if (AliquotaProvvigione == 0)
                {
                    IsValid = false;
                    if (columnName == "AliquotaProvvigione") risposta = Errore;
                } 
                return risposta;
            }
        }
    }

    /// <summary>
    /// A commission row tied to one agent through IdAgente. IdClifor, IdListinoVendita, IdArticoli,
    /// IdCategoriaProvvigioni and IdProduttore are all nullable, so any of them can be left empty.
    /// Five numbered Scaglione/Aliquota pairs follow, along with display strings for the referenced
    /// records.
    /// </summary>
    public class Agentiprovvigioni : ZENRELORModel, IDataErrorInfo
    { 
        private int id;
        public int Id
        {
            get { return id; }
            set { id = value; base.OnPropertyChanged("Id"); }
        }

        private int idagente;
        public int IdAgente
        {
            get { return idagente; }
            set { idagente = value; base.OnPropertyChanged("IdAgente"); }
        }

        private int? idclifor;
        public int? IdClifor
        {
            get { return idclifor; }
            set { idclifor = value; base.OnPropertyChanged("IdClifor"); }
        }

        private int? idlistinovendita;
        public int? IdListinoVendita
        {
            get { return idlistinovendita; }
            set { idlistinovendita = value; base.OnPropertyChanged("IdListinoVendita"); }
        }

        private int? idarticoli;
        public int? IdArticoli
        {
            get { return idarticoli; }
            set { idarticoli = value; base.OnPropertyChanged("IdArticoli"); }
        }

        private int? idcategoriaprovvigioni;
        public int? IdCategoriaProvvigioni
        {
            get { return idcategoriaprovvigioni; }
            set { idcategoriaprovvigioni = value; base.OnPropertyChanged("IdCategoriaProvvigioni"); }
        }

        private string tipoprovvigione;
        [LunghezzaMax(1)]
        public string TipoProvvigione
        {
            get { return tipoprovvigione; }
            set { tipoprovvigione = value; base.OnPropertyChanged("TipoProvvigione"); }
        }

        /// <summary>
        /// Scaglione01 to 05 share the same limits: nullable, CifreIntere(9) and CifreDecimali(2).
        /// </summary>
        private decimal? scaglione01;
        [CifreIntere(9)]
        [CifreDecimali(2)]
        public decimal? Scaglione01
        {
            get { return scaglione01; }
            set { scaglione01 = value; base.OnPropertyChanged("Scaglione01"); }
        }

        private decimal? scaglione02;
        [CifreIntere(9)]
        [CifreDecimali(2)]
        public decimal? Scaglione02
        {
            get { return scaglione02; }
            set { scaglione02 = value; base.OnPropertyChanged("Scaglione02"); }
        }

        private decimal? scaglione03;
        [CifreIntere(9)]
        [CifreDecimali(2)]
        public decimal? Scaglione03
        {
            get { return scaglione03; }
            set { scaglione03 = value; base.OnPropertyChanged("Scaglione03"); }
        }

        private decimal? scaglione04;
        [CifreIntere(9)]
        [CifreDecimali(2)]
        public decimal? Scaglione04
        {
            get { return scaglione04; }
            set { scaglione04 = value; base.OnPropertyChanged("Scaglione04"); }
        }

        private decimal? scaglione05;
        [CifreIntere(9)]
        [CifreDecimali(2)]
        public decimal? Scaglione05
        {
            get { return scaglione05; }
            set { scaglione05 = value; base.OnPropertyChanged("Scaglione05"); }
        }

        /// <summary>
        /// Unlike Aliquota02 to 05, this one is not nullable, so it always holds a value, with 0 as
        /// the default.
        /// </summary>
        private decimal aliquota01;
       [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal Aliquota01
        {
            get { return aliquota01; }
            set { aliquota01 = value; base.OnPropertyChanged("Aliquota01"); }
        }

        private decimal? aliquota02;
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? Aliquota02
        {
            get { return aliquota02; }
            set { aliquota02 = value; base.OnPropertyChanged("Aliquota02"); }
        }

        private decimal? aliquota03;
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? Aliquota03
        {
            get { return aliquota03; }
            set { aliquota03 = value; base.OnPropertyChanged("Aliquota03"); }
        }

        private decimal? aliquota04;
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? Aliquota04
        {
            get { return aliquota04; }
            set { aliquota04 = value; base.OnPropertyChanged("Aliquota04"); }
        }

        private decimal? aliquota05;
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? Aliquota05
        {
            get { return aliquota05; }
            set { aliquota05 = value; base.OnPropertyChanged("Aliquota05"); }
        }

        /// <summary>
        /// short? to match the short Produttori.Id and Articoli.IdProduttore.
        /// </summary>
        private short? idproduttore;
        public short? IdProduttore
        {
            get { return idproduttore; }
            set { idproduttore = value; base.OnPropertyChanged("IdProduttore"); }
        }
        /// <summary>
        /// The default "P" is set through the setter. No rule in the indexer checks
        /// TipoProvvigione.
        /// </summary>
        public Agentiprovvigioni()
        {
            TipoProvvigione = "P";
        }
        
        public string Error => null;

        /// <summary>
        /// No rules: the row is always reported as valid, and the indexer always returns null.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string? risposta = null;
                return risposta;
            }
        }
        /// <summary>
        /// Display copies kept next to the Id fields. They are filled independently, and setting an
        /// Id does not refresh them.
        /// </summary>
        private string? _ragionprinevanecliente;
        public string? RagionprineVanecliente { get { return _ragionprinevanecliente; } set { _ragionprinevanecliente = value; base.OnPropertyChanged("RagionprineVanecliente"); } }
        private string? _descrizionelistino;
        public string? Descrizionelistino { get { return _descrizionelistino; } set { _descrizionelistino = value; base.OnPropertyChanged("Descrizionelistino"); } }
        private string? _codicelistino;
        public string? CodiceListino { get { return _codicelistino; } set { _codicelistino = value; base.OnPropertyChanged("CodiceListino"); } }
        private string? _descrizionearticolo;
        public string? Descrizionearticolo { get { return _descrizionearticolo; } set { _descrizionearticolo = value; base.OnPropertyChanged("Descrizionearticolo"); } }
        private string? _descrizionecategoria;
        public string? Descrizionecategoria { get { return _descrizionecategoria; } set { _descrizionecategoria = value; base.OnPropertyChanged("Descrizionecategoria"); } }
        private string? _codicecategoria;
        public string? CodiceCategoria{ get { return _codicecategoria; } set { _codicecategoria = value; base.OnPropertyChanged("CodiceCategoria"); } }
        private string? _descrizioneproduttore;
        public string? DescrizioneProduttore { get { return _descrizioneproduttore; } set { _descrizioneproduttore = value; base.OnPropertyChanged("DescrizioneProduttore"); } }
        private string? _codiceproduttore;
        public string? CodiceProduttore { get { return _codiceproduttore; } set { _codiceproduttore = value; base.OnPropertyChanged("CodiceProduttore"); } }
    }
}
