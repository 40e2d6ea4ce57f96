/*
 * Holds one row of nullable numbers, dates, times, flags and strings, and reports each change
 * through OnPropertyChanged with the property's name. Most properties pair a private field with a
 * getter, and a setter that assigns and then notifies. Many carry attributes with numeric
 * arguments, but nothing in this class reads them. The one computed value, QuantitaMisura, is the
 * product of the three QuantitaMisura0x fields, and each of their setters also announces
 * QuantitaMisura so that bound views read the product again. The IDataErrorInfo members never
 * return an error.
 */
#nullable disable

using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using Libreria;

namespace LibreriaMagazzino.Model;

/// <summary>
/// OnPropertyChanged and IsValid are used but not declared here, so they come from ZENRELORModel;
/// IDataErrorInfo is the standard System.ComponentModel interface that data binding queries for
/// per-column error text.
/// </summary>
public class Movimentimagazzinoarticoli : ZENRELORModel, IDataErrorInfo
{
    /// <summary>
    /// The three identifiers below are plain int, so they read as 0 until assigned. Most of the
    /// later keys are int? and keep null apart from 0.
    /// </summary>
    private int id;

    private int idmovimentomagazzino;

    private int iddocumentomagazzino;

    /// <summary>
    /// Backs Rigo, a plain int that defaults to 0 rather than null.
    /// </summary>
    private int rigo;

    private string tiporigo;

    /// <summary>
    /// Nullable key: null means no value was set, which differs from 0.
    /// </summary>
    private int? idarticolo;

    private string descrizionerigo;

    private int? idunitamisura;

    /// <summary>
    /// This is the first of many decimal? fields. Each keeps null distinct from 0, so code that
    /// adds or multiplies them must test HasValue first.
    /// </summary>
    private decimal? coefficientecaricoscarico;

    private int? iddeposito;

    private decimal? quantitaimputata;

    /// <summary>
    /// Each of the three measure fields below is a factor of the computed QuantitaMisura product
    /// further down.
    /// </summary>
    private decimal? quantitamisura01;

    private decimal? quantitamisura02;

    private decimal? quantitamisura03;

    private decimal? prezzounitarioimputato;

    private decimal? sconto01;

    private decimal? sconto02;

    private decimal? sconto03;

    private decimal? scontoimporto;

    private string codiceiva;

    private int? idsottoconto;

    /// <summary>
    /// Quantita is stored as given. Unlike QuantitaMisura, it is never derived from other fields in
    /// this class.
    /// </summary>
    private decimal? quantita;

    private decimal? prezzounitario;

    private decimal? prezzounitarioivato;

    /// <summary>
    /// The three totals are stored values; no code here computes them from quantity, price,
    /// discount or tax.
    /// </summary>
    private decimal? totaleimponibile;

    private decimal? totaleimposta;

    private decimal? totale;

    private int? idprovenienza;

    private int? idevasione;

    private int? idannotazioni;

    private int? idordine;

    private int? idpreventivo;

    private string descrizioneaggiuntiva;

    private decimal? utifcapacita;

    private decimal? utifgrado01;

    private decimal? utifgrado02;

    private decimal? utiflitrianidri;

    private decimal? utiflitriidrati;

    private decimal? utifvaloreunitarioaccise;

    private decimal? utifvaloreaccise;

    private int? idarticolosian;

    private string lottosian;

    private int? siancommittente;

    private decimal? sianquantitaperditecali;

    /// <summary>
    /// The bool? flags hold three states: true, false and null, where null means never set. Callers
    /// testing them need GetValueOrDefault() or an explicit comparison.
    /// </summary>
    private bool? sianprimaspremiturafreddo;

    private bool? sianestrattofreddo;

    private bool? sianbiologico;

    private bool? sianinconversione;

    private bool? siannonetichettato;

    private int? sianannata;

    private DateTime? siandatacertificato;

    private string siannumerocertificato;

    private string siancampo20;

    private bool? sianprimaspremiturafreddofine;

    private bool? sianestrattofreddofine;

    private bool? sianbiologicofine;

    private bool? sianinconversionefine;

    private string siancollarinidal;

    private string siancollarinial;

    private decimal? siancapacitaconfezione;

    private int? sianstabilimentoprovenienzadestinazione;

    private bool? sianlavorocontoterzi;

    private bool? siannonetichettatofine;

    private DateTime? siandataraccoltaolive;

    private DateTime? siandatamolituraolive;

    /// <summary>
    /// The TimeSpan? times are kept in fields separate from the DateTime? dates of the same event,
    /// so a full moment needs both combined.
    /// </summary>
    private TimeSpan? sianoraraccoltaolive;

    private TimeSpan? sianoramolituraolive;

    private bool? swspeseaccessorie;

    private decimal? quantitaconai;

    private decimal? prezzounitarioconai;

    private decimal? totaleimponibileconai;

    private decimal? totaleimpostaconai;

    private decimal? totaleconai;

    private bool? swsianconfezionamentodiretto;

    /// <summary>
    /// #nullable disable is in force, so these strings may be null without compiler warnings. Code
    /// that reads them must check for null itself.
    /// </summary>
    private string fetipodato;

    private string feriferimentotesto;

    private decimal? feriferimentonumero;

    private DateTime? feriferimentodata;

    private int? idcarico;

    private int? numerocolli;

    private DateTime? dataabbattimento;

    private DateTime? datastoccaggio;

    private int? durataabbattimento;

    private int? idtecnicofirma;

    private int? temperatura;

    public int Id
    {
        get => this.id;
        // The setter assigns before notifying, so a handler that reads Id during the notification
        // already sees the new value. The literal "Id" must match the property name exactly, or
        // bindings on it will not refresh.
        set { this.id = value; OnPropertyChanged("Id"); }
    }

    public int IdMovimentoMagazzino
    {
        get => this.idmovimentomagazzino;
        set { this.idmovimentomagazzino = value; OnPropertyChanged("IdMovimentoMagazzino"); }
    }

    public int IdDocumentoMagazzino
    {
        get => this.iddocumentomagazzino;
        set { this.iddocumentomagazzino = value; OnPropertyChanged("IdDocumentoMagazzino"); }
    }

    /// <summary>
    /// The attribute argument is metadata only. This class never checks it, and the indexer below
    /// reports no error, so any int can be stored here.
    /// </summary>
    [CifreIntere(6)]
    public int Rigo
    {
        get => this.rigo;
        set { this.rigo = value; OnPropertyChanged("Rigo"); }
    }

    /// <summary>
    /// A maximum length of 1 is declared, but the setter stores any string, including null or a
    /// longer value.
    /// </summary>
    [LunghezzaMax(1)]
    public string TipoRigo
    {
        get => this.tiporigo;
        set { this.tiporigo = value; OnPropertyChanged("TipoRigo"); }
    }

    public int? IdArticolo
    {
        get => this.idarticolo;
        set { this.idarticolo = value; OnPropertyChanged("IdArticolo"); }
    }

    [LunghezzaMax(50)]
    public string DescrizioneRigo
    {
        get => this.descrizionerigo;
        set { this.descrizionerigo = value; OnPropertyChanged("DescrizioneRigo"); }
    }

    public int? IdUnitaMisura
    {
        get => this.idunitamisura;
        set { this.idunitamisura = value; OnPropertyChanged("IdUnitaMisura"); }
    }

    /// <summary>
    /// The two attributes each carry a count, 5 and 4. Enforcing them is left to whatever reads the
    /// attributes; this setter does not.
    /// </summary>
    [CifreIntere(5)]
    [CifreDecimali(4)]
    public decimal? CoefficienteCaricoScarico
    {
        get => this.coefficientecaricoscarico;
        set { this.coefficientecaricoscarico = value; OnPropertyChanged("CoefficienteCaricoScarico"); }
    }

    public int? IdDeposito
    {
        get => this.iddeposito;
        set { this.iddeposito = value; OnPropertyChanged("IdDeposito"); }
    }

    [CifreIntere(7)]
    [CifreDecimali(5)]
    public decimal? QuantitaImputata
    {
        get => this.quantitaimputata;
        set { this.quantitaimputata = value; OnPropertyChanged("QuantitaImputata"); }
    }

    [CifreIntere(4)]
    [CifreDecimali(2)]
    public decimal? QuantitaMisura01
    {
        get => this.quantitamisura01;
        // The setter also raises a notification for QuantitaMisura because that getter multiplies
        // this value. Without it, a view bound to the product would keep showing the old figure
        // after this factor changes.
        set { 
            this.quantitamisura01 = value;
            // QuantitaMisura is recomputed on every read, so the order of these two notifications
            // does not change the value any handler sees.
            OnPropertyChanged("QuantitaMisura");
            OnPropertyChanged("QuantitaMisura01");
        }
    }

    [CifreIntere(4)]
    [CifreDecimali(2)]
    public decimal? QuantitaMisura02
    {
        get => this.quantitamisura02;
        // Same pairing as QuantitaMisura01: the factor changes, then the computed product and this
        // property are both announced.
        set { 
            this.quantitamisura02 = value;
            OnPropertyChanged("QuantitaMisura");
            OnPropertyChanged("QuantitaMisura02");
        }
    }

    [CifreIntere(4)]
    [CifreDecimali(2)]
    public decimal? QuantitaMisura03
    {
        get => this.quantitamisura03;
        // The third factor follows the same pattern, so changing any one of the three factors
        // refreshes the product.
        set { 
            this.quantitamisura03 = value;
            OnPropertyChanged("QuantitaMisura");
            OnPropertyChanged("QuantitaMisura03");
        }
    }

    [CifreIntere(8)]
    [CifreDecimali(6)]
    public decimal? PrezzoUnitarioImputato
    {
        get => this.prezzounitarioimputato;
        set { this.prezzounitarioimputato = value; OnPropertyChanged("PrezzoUnitarioImputato"); }
    }

    /// <summary>
    /// The three discount fields and ScontoImporto are independent stored values; no line here
    /// applies them to a price or total.
    /// </summary>
    [CifreIntere(2)]
    [CifreDecimali(2)]
    public decimal? Sconto01
    {
        get => this.sconto01;
        set { this.sconto01 = value; OnPropertyChanged("Sconto01"); }
    }

    [CifreIntere(2)]
    [CifreDecimali(2)]
    public decimal? Sconto02
    {
        get => this.sconto02;
        set { this.sconto02 = value; OnPropertyChanged("Sconto02"); }
    }

    [CifreIntere(2)]
    [CifreDecimali(2)]
    public decimal? Sconto03
    {
        get => this.sconto03;
        set { this.sconto03 = value; OnPropertyChanged("Sconto03"); }
    }

    [CifreIntere(4)]
    [CifreDecimali(2)]
    public decimal? ScontoImporto
    {
        get => this.scontoimporto;
        set { this.scontoimporto = value; OnPropertyChanged("ScontoImporto"); }
    }

    [LunghezzaMax(10)]
    public string CodiceIva
    {
        get => this.codiceiva;
        set { this.codiceiva = value; OnPropertyChanged("CodiceIva"); }
    }

    public int? IdSottoconto
    {
        get => this.idsottoconto;
        set { this.idsottoconto = value; OnPropertyChanged("IdSottoconto"); }
    }

    [CifreIntere(7)]
    [CifreDecimali(5)]
    public decimal? Quantita
    {
        get => this.quantita;
        set { this.quantita = value; OnPropertyChanged("Quantita"); }
    }

    [CifreIntere(8)]
    [CifreDecimali(6)]
    public decimal? PrezzoUnitario
    {
        get => this.prezzounitario;
        set { this.prezzounitario = value; OnPropertyChanged("PrezzoUnitario"); }
    }

    [CifreIntere(8)]
    [CifreDecimali(6)]
    public decimal? PrezzoUnitarioIvato
    {
        get => this.prezzounitarioivato;
        set { this.prezzounitarioivato = value; OnPropertyChanged("PrezzoUnitarioIvato"); }
    }

    [CifreIntere(8)]
    [CifreDecimali(2)]
    public decimal? TotaleImponibile
    {
        get => this.totaleimponibile;
        set { this.totaleimponibile = value; OnPropertyChanged("TotaleImponibile"); }
    }

    [CifreIntere(8)]
    [CifreDecimali(2)]
    public decimal? TotaleImposta
    {
        get => this.totaleimposta;
        set { this.totaleimposta = value; OnPropertyChanged("TotaleImposta"); }
    }

    [CifreIntere(8)]
    [CifreDecimali(2)]
    public decimal? Totale
    {
        get => this.totale;
        set { this.totale = value; OnPropertyChanged("Totale"); }
    }

    public int? IdProvenienza
    {
        get => this.idprovenienza;
        set { this.idprovenienza = value; OnPropertyChanged("IdProvenienza"); }
    }

    public int? IdEvasione
    {
        get => this.idevasione;
        set { this.idevasione = value; OnPropertyChanged("IdEvasione"); }
    }

    public int? IdAnnotazioni
    {
        get => this.idannotazioni;
        set { this.idannotazioni = value; OnPropertyChanged("IdAnnotazioni"); }
    }

    public int? IdOrdine
    {
        get => this.idordine;
        set { this.idordine = value; OnPropertyChanged("IdOrdine"); }
    }

    public int? IdPreventivo
    {
        get => this.idpreventivo;
        set { this.idpreventivo = value; OnPropertyChanged("IdPreventivo"); }
    }

    [LunghezzaMax(50)]
    public string DescrizioneAggiuntiva
    {
        get => this.descrizioneaggiuntiva;
        set { this.descrizioneaggiuntiva = value; OnPropertyChanged("DescrizioneAggiuntiva"); }
    }

    /// <summary>
    /// The property names in this group start with a lowercase prefix, and the notification strings
    /// copy that casing exactly. Bindings must use the same casing to receive updates.
    /// </summary>
    [CifreIntere(2)]
    [CifreDecimali(2)]
    public decimal? utifCapacita
    {
        get => this.utifcapacita;
        set { this.utifcapacita = value; OnPropertyChanged("utifCapacita"); }
    }

    [CifreIntere(2)]
    [CifreDecimali(2)]
    public decimal? utifGrado01
    {
        get => this.utifgrado01;
        set { this.utifgrado01 = value; OnPropertyChanged("utifGrado01"); }
    }

    [CifreIntere(2)]
    [CifreDecimali(2)]
    public decimal? utifGrado02
    {
        get => this.utifgrado02;
        set { this.utifgrado02 = value; OnPropertyChanged("utifGrado02"); }
    }

    /// <summary>
    /// The attribute counts differ within this group (9 and 5 here, 9 and 2 on utifValoreAccise),
    /// but as elsewhere only external readers of the attributes can apply them.
    /// </summary>
    [CifreIntere(9)]
    [CifreDecimali(5)]
    public decimal? utifLitriAnidri
    {
        get => this.utiflitrianidri;
        set { this.utiflitrianidri = value; OnPropertyChanged("utifLitriAnidri"); }
    }

    [CifreIntere(9)]
    [CifreDecimali(5)]
    public decimal? utifLitriIdrati
    {
        get => this.utiflitriidrati;
        set { this.utiflitriidrati = value; OnPropertyChanged("utifLitriIdrati"); }
    }

    [CifreIntere(9)]
    [CifreDecimali(5)]
    public decimal? utifValoreUnitarioAccise
    {
        get => this.utifvaloreunitarioaccise;
        set { this.utifvaloreunitarioaccise = value; OnPropertyChanged("utifValoreUnitarioAccise"); }
    }

    [CifreIntere(9)]
    [CifreDecimali(2)]
    public decimal? utifValoreAccise
    {
        get => this.utifvaloreaccise;
        set { this.utifvaloreaccise = value; OnPropertyChanged("utifValoreAccise"); }
    }

    public int? IdArticoloSian
    {
        get => this.idarticolosian;
        set { this.idarticolosian = value; OnPropertyChanged("IdArticoloSian"); }
    }

    [LunghezzaMax(20)]
    public string LottoSian
    {
        get => this.lottosian;
        set { this.lottosian = value; OnPropertyChanged("LottoSian"); }
    }

    /// <summary>
    /// An int can hold at most 2,147,483,647, which has ten digits. The declared count of 10
    /// therefore still allows values the type cannot store, and those fail at assignment, not in
    /// this class.
    /// </summary>
    [CifreIntere(10)]
    public int? sianCommittente
    {
        get => this.siancommittente;
        set { this.siancommittente = value; OnPropertyChanged("sianCommittente"); }
    }

    [CifreIntere(10)]
    [CifreDecimali(3)]
    public decimal? sianQuantitaPerditeCali
    {
        get => this.sianquantitaperditecali;
        set { this.sianquantitaperditecali = value; OnPropertyChanged("sianQuantitaPerditeCali"); }
    }

    public bool? sianPrimaSpremituraFreddo
    {
        get => this.sianprimaspremiturafreddo;
        set { this.sianprimaspremiturafreddo = value; OnPropertyChanged("sianPrimaSpremituraFreddo"); }
    }

    public bool? sianEstrattoFreddo
    {
        get => this.sianestrattofreddo;
        set { this.sianestrattofreddo = value; OnPropertyChanged("sianEstrattoFreddo"); }
    }

    public bool? sianBiologico
    {
        get => this.sianbiologico;
        set { this.sianbiologico = value; OnPropertyChanged("sianBiologico"); }
    }

    public bool? sianInConversione
    {
        get => this.sianinconversione;
        set { this.sianinconversione = value; OnPropertyChanged("sianInConversione"); }
    }

    public bool? sianNonEtichettato
    {
        get => this.siannonetichettato;
        set { this.siannonetichettato = value; OnPropertyChanged("sianNonEtichettato"); }
    }

    /// <summary>
    /// The declared count of 4 still allows negative numbers and values below 1000 such as 0,
    /// because no setter here checks a range.
    /// </summary>
    [CifreIntere(4)]
    public int? sianAnnata
    {
        get => this.sianannata;
        set { this.sianannata = value; OnPropertyChanged("sianAnnata"); }
    }

    public DateTime? sianDataCertificato
    {
        get => this.siandatacertificato;
        set { this.siandatacertificato = value; OnPropertyChanged("sianDataCertificato"); }
    }

    [LunghezzaMax(10)]
    public string sianNumeroCertificato
    {
        get => this.siannumerocertificato;
        set { this.siannumerocertificato = value; OnPropertyChanged("sianNumeroCertificato"); }
    }

    [LunghezzaMax(80)]
    public string sianCampo20
    {
        get => this.siancampo20;
        set { this.siancampo20 = value; OnPropertyChanged("sianCampo20"); }
    }

    /// <summary>
    /// The Fine variants are separate fields from the flags above with the same stem. Setting one
    /// never changes the other.
    /// </summary>
    public bool? sianPrimaSpremituraFreddoFine
    {
        get => this.sianprimaspremiturafreddofine;
        set { this.sianprimaspremiturafreddofine = value; OnPropertyChanged("sianPrimaSpremituraFreddoFine"); }
    }

    public bool? sianEstrattoFreddoFine
    {
        get => this.sianestrattofreddofine;
        set { this.sianestrattofreddofine = value; OnPropertyChanged("sianEstrattoFreddoFine"); }
    }

    public bool? sianBiologicoFine
    {
        get => this.sianbiologicofine;
        set { this.sianbiologicofine = value; OnPropertyChanged("sianBiologicoFine"); }
    }

    public bool? sianInConversioneFine
    {
        get => this.sianinconversionefine;
        set { this.sianinconversionefine = value; OnPropertyChanged("sianInConversioneFine"); }
    }

    /// <summary>
    /// The Dal and Al strings are stored independently; nothing orders or compares them.
    /// </summary>
    [LunghezzaMax(10)]
    public string sianCollariniDal
    {
        get => this.siancollarinidal;
        set { this.siancollarinidal = value; OnPropertyChanged("sianCollariniDal"); }
    }

    [LunghezzaMax(10)]
    public string sianCollariniAl
    {
        get => this.siancollarinial;
        set { this.siancollarinial = value; OnPropertyChanged("sianCollariniAl"); }
    }

    [CifreIntere(10)]
    [CifreDecimali(3)]
    public decimal? sianCapacitaConfezione
    {
        get => this.siancapacitaconfezione;
        set { this.siancapacitaconfezione = value; OnPropertyChanged("sianCapacitaConfezione"); }
    }

    [CifreIntere(10)]
    public int? sianStabilimentoProvenienzaDestinazione
    {
        get => this.sianstabilimentoprovenienzadestinazione;
        set { this.sianstabilimentoprovenienzadestinazione = value; OnPropertyChanged("sianStabilimentoProvenienzaDestinazione"); }
    }

    public bool? sianLavoroContoTerzi
    {
        get => this.sianlavorocontoterzi;
        set { this.sianlavorocontoterzi = value; OnPropertyChanged("sianLavoroContoTerzi"); }
    }

    public bool? sianNonEtichettatoFine
    {
        get => this.siannonetichettatofine;
        set { this.siannonetichettatofine = value; OnPropertyChanged("sianNonEtichettatoFine"); }
    }

    public DateTime? sianDataRaccoltaOlive
    {
        get => this.siandataraccoltaolive;
        set { this.siandataraccoltaolive = value; OnPropertyChanged("sianDataRaccoltaOlive"); }
    }

    public DateTime? sianDataMolituraOlive
    {
        get => this.siandatamolituraolive;
        set { this.siandatamolituraolive = value; OnPropertyChanged("sianDataMolituraOlive"); }
    }

    /// <summary>
    /// Only the TimeSpan part is kept here. The matching day lives in sianDataRaccoltaOlive.
    /// </summary>
    public TimeSpan? sianOraRaccoltaOlive
    {
        get => this.sianoraraccoltaolive;
        set { this.sianoraraccoltaolive = value; OnPropertyChanged("sianOraRaccoltaOlive"); }
    }

    public TimeSpan? sianOraMolituraOlive
    {
        get => this.sianoramolituraolive;
        set { this.sianoramolituraolive = value; OnPropertyChanged("sianOraMolituraOlive"); }
    }

    public bool? swSpeseAccessorie
    {
        get => this.swspeseaccessorie;
        set { this.swspeseaccessorie = value; OnPropertyChanged("swSpeseAccessorie"); }
    }

    /// <summary>
    /// The quantity, price and totals in this group are stored values; none is computed from the
    /// others in this class.
    /// </summary>
    [CifreIntere(7)]
    [CifreDecimali(5)]
    public decimal? QuantitaConai
    {
        get => this.quantitaconai;
        set { this.quantitaconai = value; OnPropertyChanged("QuantitaConai"); }
    }

    [CifreIntere(6)]
    [CifreDecimali(6)]
    public decimal? PrezzoUnitarioConai
    {
        get => this.prezzounitarioconai;
        set { this.prezzounitarioconai = value; OnPropertyChanged("PrezzoUnitarioConai"); }
    }

    [CifreIntere(8)]
    [CifreDecimali(2)]
    public decimal? TotaleImponibileConai
    {
        get => this.totaleimponibileconai;
        set { this.totaleimponibileconai = value; OnPropertyChanged("TotaleImponibileConai"); }
    }

    [CifreIntere(8)]
    [CifreDecimali(2)]
    public decimal? TotaleImpostaConai
    {
        get => this.totaleimpostaconai;
        set { this.totaleimpostaconai = value; OnPropertyChanged("TotaleImpostaConai"); }
    }

    [CifreIntere(8)]
    [CifreDecimali(2)]
    public decimal? TotaleConai
    {
        get => this.totaleconai;
        set { this.totaleconai = value; OnPropertyChanged("TotaleConai"); }
    }

    public bool? swSianConfezionamentoDiretto
    {
        get => this.swsianconfezionamentodiretto;
        set { this.swsianconfezionamentodiretto = value; OnPropertyChanged("swSianConfezionamentoDiretto"); }
    }

    /// <summary>
    /// The FE group mixes text, number and date fields, each with its own notification name.
    /// </summary>
    [LunghezzaMax(10)]
    public string FETipodato
    {
        get => this.fetipodato;
        set { this.fetipodato = value; OnPropertyChanged("FETipodato"); }
    }

    [LunghezzaMax(60)]
    public string FERiferimentoTesto
    {
        get => this.feriferimentotesto;
        set { this.feriferimentotesto = value; OnPropertyChanged("FERiferimentoTesto"); }
    }

    [CifreIntere(10)]
    [CifreDecimali(5)]
    public decimal? FERiferimentoNumero
    {
        get => this.feriferimentonumero;
        set { this.feriferimentonumero = value; OnPropertyChanged("FERiferimentoNumero"); }
    }

    public DateTime? FERiferimentoData
    {
        get => this.feriferimentodata;
        set { this.feriferimentodata = value; OnPropertyChanged("FERiferimentoData"); }
    }

    public int? IdCarico
    {
        get => this.idcarico;
        set { this.idcarico = value; OnPropertyChanged("IdCarico"); }
    }

    /// <summary>
    /// NumeroColli and DurataAbbattimento are int? with declared digit counts of 5 and 3, which no
    /// setter here checks.
    /// </summary>
    [CifreIntere(5)]
    public int? NumeroColli
    {
        get => this.numerocolli;
        set { this.numerocolli = value; OnPropertyChanged("NumeroColli"); }
    }

    public DateTime? DataAbbattimento
    {
        get => this.dataabbattimento;
        set { this.dataabbattimento = value; OnPropertyChanged("DataAbbattimento"); }
    }

    public DateTime? DataStoccaggio
    {
        get => this.datastoccaggio;
        set { this.datastoccaggio = value; OnPropertyChanged("DataStoccaggio"); }
    }

    [CifreIntere(3)]
    public int? DurataAbbattimento
    {
        get => this.durataabbattimento;
        set { this.durataabbattimento = value; OnPropertyChanged("DurataAbbattimento"); }
    }

    public int? IdTecnicoFirma
    {
        get => this.idtecnicofirma;
        set { this.idtecnicofirma = value; OnPropertyChanged("IdTecnicoFirma"); }
    }

    [CifreIntere(2)]
    public int? Temperatura
    {
        get => this.temperatura;
        set { this.temperatura = value; OnPropertyChanged("Temperatura"); }
    }

    /// <summary>
    /// IDataErrorInfo.Error returning null tells bindings that the object as a whole has no error.
    /// </summary>
    public string Error => null;

    /// <summary>
    /// Bindings call this indexer once per bound property name.
    /// </summary>
    public string this[string columnName]
    {
        get
        {
            // IsValid is set to true on every lookup, whatever the column, so after any binding
            // query the model reads as valid.
            IsValid = true;
            string result = null;

            // A null result tells the binding that this column has no error, so no field ever
            // shows a validation message from this class.
            return result;
        }
    }

    /// <summary>
    /// The members from here on follow the same field-plus-notifying-property pattern. They sit
    /// after the indexer and carry no attributes.
    /// </summary>
    private string descrizionetiporigo;

    public string DescrizioneTipoRigo
    {
        get => this.descrizionetiporigo;
        set { this.descrizionetiporigo = value; OnPropertyChanged("DescrizioneTipoRigo"); }
    }

    /// <summary>
    /// There is no initializer, so ListaDistintaBase is null until assigned, and callers must
    /// create the collection before adding rows.
    /// </summary>
    private ObservableCollection<Movimentimagazzinodistinta> listadistintabase;

    public ObservableCollection<Movimentimagazzinodistinta> ListaDistintaBase
    {
        get => this.listadistintabase;
        // This notification fires only when the whole collection is replaced. Adding or removing
        // items is reported by ObservableCollection's own CollectionChanged, not through this
        // property.
        set { this.listadistintabase = value; OnPropertyChanged("ListaDistintaBase"); }
    }

    private ObservableCollection<Movimentitagliecolori> listamovimentitc;
    /// <summary>
    /// Like ListaDistintaBase, this collection starts as null and raises a property notification
    /// only on replacement.
    /// </summary>
    public ObservableCollection<Movimentitagliecolori> ListaMovimentiTC
    {
        get => this.listamovimentitc;
        set { this.listamovimentitc = value; OnPropertyChanged("ListaMovimentiTC"); }
    }

    private string descrizionemov;

    public string DescrizioneMovimento
    {
        get => this.descrizionemov;
        set { this.descrizionemov = value; OnPropertyChanged("DescrizioneMovimento"); }
    }

    private string codicearticolo;
    public string CodiceArticolo
    {
        get => this.codicearticolo;
        set { this.codicearticolo = value; OnPropertyChanged("CodiceArticolo"); }
    }

    private string codiceUM;
    public string CodiceUM
    {
        get => this.codiceUM;
        set { this.codiceUM = value; OnPropertyChanged("CodiceUM"); }
    }

    private string codicedeposito;
    public string CodiceDeposito
    {
        get => this.codicedeposito;
        set { this.codicedeposito = value; OnPropertyChanged("CodiceDeposito"); }
    }

    /// <summary>
    /// The field behind QuantitaMisura is overwritten on every read of the getter.
    /// </summary>
    private decimal quantitamisura;

    public decimal QuantitaMisura
    {
        get
        {
            // The product is reset to 0 on each read. If QuantitaMisura01 is null, later
            // multiplications keep it at 0: with 01 null and 02 = 3, the result is 0 * 3 = 0.
            quantitamisura = 0;

            // Example: 01 = 2.5, 02 = 4, 03 = null gives 2.5 * 4 = 10, because the null third
            // factor is skipped rather than treated as 0.
            if (QuantitaMisura01.HasValue) quantitamisura = QuantitaMisura01.Value;
            // A zero in any factor that has a value makes the product 0. With 01 = 2, 02 = 0 and
            // 03 = 5, the steps give 2, then 0, then 0.
            if (QuantitaMisura02.HasValue) quantitamisura *= QuantitaMisura02.Value;
            // The decimal product can exceed decimal's range only in extreme cases, and then the
            // multiplication throws OverflowException, which this getter does not catch.
            if (QuantitaMisura03.HasValue) quantitamisura *= QuantitaMisura03.Value;

            
            return quantitamisura;
        }
        // The setter stores a value and notifies, but the next read recomputes from the three
        // factors and replaces it. A value assigned here is visible only until then.
        set { this.quantitamisura = value; OnPropertyChanged("QuantitaMisura"); }
    }

    private string descrizionesottoconto;
    public string DescrizioneSottoconto
    {
        get { return this.descrizionesottoconto; }
        set { this.descrizionesottoconto = value; OnPropertyChanged("DescrizioneSottoconto"); }
    }

    private string messaggioerrore;
    public string MessaggioErrore
    {
        get { return this.messaggioerrore; }
        set { this.messaggioerrore = value; OnPropertyChanged("MessaggioErrore"); }
    }

    /// <summary>
    /// A byte holds 0 to 255 and cannot be null, so an unset Sezionale reads as 0.
    /// </summary>
    private byte sezionale;
    public byte Sezionale
    {
        get { return this.sezionale; }
        set { this.sezionale = value; OnPropertyChanged("Sezionale"); }
    }

    /// <summary>
    /// Being a plain DateTime, DataDocumento reads as DateTime.MinValue until assigned, unlike the
    /// nullable dates above.
    /// </summary>
    private DateTime datadocumento;
    public DateTime DataDocumento
    {
        get { return this.datadocumento; }
        set { this.datadocumento = value; OnPropertyChanged("DataDocumento"); }
    }

    private string numerodocumento;
    public string NumeroDocumento
    {
        get { return this.numerodocumento; }
        set { this.numerodocumento = value; OnPropertyChanged("NumeroDocumento"); }
    }


    private DateTime? datascarico;

    public DateTime? DataScarico
    {
        get { return datascarico; }
        set { datascarico = value; OnPropertyChanged("DataScarico"); }
    }

    private bool swselezione;
    /// <summary>
    /// A plain bool, so an unset row reads as false (not selected).
    /// </summary>
    public bool swSelezione
    {
        get { return swselezione; }
        set { swselezione = value; OnPropertyChanged("swSelezione"); }
    }

    private decimal? importoprovvigione;

    /// <summary>
    /// ImportoProvvigione and AliquotaMedia are stored values; nothing here computes them from the
    /// row's totals.
    /// </summary>
    public decimal? ImportoProvvigione
    {
        get { return importoprovvigione; }
        set { importoprovvigione = value; OnPropertyChanged("ImportoProvvigione"); }
    }

    private decimal? aliquotamedia;

    public decimal? AliquotaMedia
    {
        get { return aliquotamedia; }
        set { aliquotamedia = value; OnPropertyChanged("AliquotaMedia"); }
    }

    /// <summary>
    /// This auto-property raises no notification, so a binding on NumeroLinea will not see later
    /// changes.
    /// </summary>
    public int NumeroLinea { get; set; }

    /// <summary>
    /// This is also an auto-property without notification. As a string under #nullable disable, it
    /// starts as null.
    /// </summary>
    public string TipoCessazionePrestazione { get; set; }

    private decimal? esistenzagiglio;

    /// <summary>
    /// EsistenzaGiglio is nullable, so null stays distinct from a value of 0.
    /// </summary>
    public decimal? EsistenzaGiglio
    {
        get => this.esistenzagiglio;
        set { this.esistenzagiglio = value; OnPropertyChanged("EsistenzaGiglio"); }
    }

    #region tagli colori
    /// <summary>
    /// TagLotti is a plain string with a notifying setter. Nothing in this class builds it from the
    /// ListaMovimentiTC collection or the lot fields.
    /// </summary>
    private string taglotti;

    public string TagLotti
    {
        get { return taglotti; }
        set { taglotti = value; OnPropertyChanged("TagLotti"); }
    }

    #endregion

}
