/*
 * Holds one account record as private fields, each exposed through a property whose setter stores
 * the value and then calls the inherited OnPropertyChanged with that property's own name. No
 * setter compares old and new values, validates, trims or converts, so assigning the same value
 * again still notifies, and any range or format rule has to be applied elsewhere. Nullable types
 * let the optional settings tell "not set" apart from zero or false, while Id, IdAnagrafica and
 * Codice are plain ints that read 0 until assigned. The Anagrafica object and the IdAnagrafica key
 * are stored separately, and neither setter updates the other.
 */
using System;
using Libreria;
using GestioneAnagrafica.Model;

namespace LibreriaHotel.Model;

/// <summary>
/// Model for a customer or supplier account. Bridator master data is held in Anagrafica and referenced
/// by IdAnagrafica.
/// </summary>
public class Clifor : ZENRELORModel
{
    #region Costruttori
    /// <summary>
    /// Costruttore pubblico del modello.
    /// </summary>
    public Clifor()
    {
        // Valori impostati per default nel constructor vengono sovrascritti 
        // dai default nel database (istruzione HasDefaultValueSql o HasDefaultValue in Entity Framework)
    }
    #endregion

    #region Dichiarazione membri privati
    /// <summary>
    /// Backing field for Id. As an int it starts at 0, so a newly constructed instance reports Id 0
    /// until a value is assigned.
    /// </summary>
    private int id;
    /// <summary>
    /// Key of the linked Anagrafica, held apart from the anagrafica field below. Setting one leaves
    /// the other untouched, so the two can point at different records if only one is assigned.
    /// </summary>
    private int idanagrafica;
    /// <summary>
    /// An int here, while Destinatari.Codice is a string. A value read from a Destinatari entry
    /// cannot be assigned here without conversion.
    /// </summary>
    private int codice;
    private string condizionepagamento;
    private string iban;
    private string bic;
    private string tipologiarid;
    private string zona;
    /// <summary>
    /// A short, so the range is -32768 to 32767. Assigning an int to this field or its property
    /// needs an explicit cast.
    /// </summary>
    private short? idsettoreattivita;
    private string esenzioneiva;
    /// <summary>
    /// The start and end of the exemption are independent nullable dates. Nothing here checks that
    /// the start comes before the end, or that both are set together.
    /// </summary>
    private DateTime? inizioesenzioneiva;
    private DateTime? fineesenzioneiva;
    private string numeroesenzioneiva;
    private DateTime? dataesenzioneiva;
    private string protocolloesenzioneiva;
    private int? idsottocontocosto;
    private int? idsottocontoricavo;
    private string tipoblacklist;
    private string controllosaldo;
    private string tipoinsoluto;
    /// <summary>
    /// The total and the count of insoluti are stored separately. Neither setter updates the other,
    /// so they can disagree.
    /// </summary>
    private decimal? totaleinsoluti;
    /// <summary>
    /// A byte, so the count is limited to 0 through 255. In an unchecked context, a cast from a
    /// larger int wraps; for example (byte)256 gives 0.
    /// </summary>
    private byte? numeroinsoluti;
    private int? idclientecontabilizzazionefatture;
    private int? idclientefatturagirotre;
    private string gestionefido;
    /// <summary>
    /// Null means no amount has been stored, which is different from an amount of 0.
    /// </summary>
    private decimal? importofido;
    private int? idlistinovendita;
    private decimal? scontofisso;
    private int? idtipoporto;
    private int? idtipospedizione;
    /// <summary>
    /// Each sw field is a bool? with three states: null, true and false. Code that reads them must
    /// decide what null means. For example, GetValueOrDefault() treats null as false.
    /// </summary>
    private bool? swcalcolospesefattura;
    private bool? swraggruppamentoddt;
    private bool? swraggruppamentoordini;
    private bool? swraggruppamentoeffetti;
    private bool? swraggruppamentodestinazioni;
    private bool? swindirizzoribaresidenza;
    /// <summary>
    /// A byte, so the range is 0 to 255. Null means no copy count is set, which is different from 0
    /// copies.
    /// </summary>
    private byte? numerocopiefatture;
    private string avvisoemissionedocumenti;
    private int? fitonumeroautorizzazione;
    private DateTime? fitodataautorizzazione;
    private string fitoenteautorizzazione;
    private string fitodestinazione;
    /// <summary>
    /// A byte, so the range is 0 to 255. Null means unset.
    /// </summary>
    private byte? fitotipoacquirente;
    private string accisestatoprovenienzadestinazione;
    private int? accisetipooperatore;
    private string accisecodice;
    private int? htltipocliente;
    private int? htltiporapporto;
    private bool? htlswdocumentorf;
    private int? htlidctrhotel;
    /// <summary>
    /// htlcommissione and htlcommissionequotafissa are two separate nullable amounts. Nothing in
    /// this class combines them or picks one over the other.
    /// </summary>
    private decimal? htlcommissione;
    private decimal? htlcommissionequotafissa;
    private string htlcodiceiva;
    private string htlcoloretableau;
    private bool? swsplitpayment;
    private int? htlidtipiincassi;
    private string ragionprinevane;
    /// <summary>
    /// A reference to the linked master record. It stays null until assigned, and it is not loaded
    /// or looked up from idanagrafica here.
    /// </summary>
    private Anagrafica anagrafica;
    #endregion

    #region Proprietà

    /// <summary>
    /// Id. (Chiave primaria)
    /// </summary>
    public int Id
    {
        // Returns the backing field as it is, with no lazy load or computed value.
        get => id;
        set
        {
            // The field is stored before the notification call. Anything that reads Id in response
            // to that call therefore sees the new value, not the old one.
            id = value;
            // nameof keeps the reported name equal to the property name if the property is
            // renamed. With no equality check, writing the current value again still makes this
            // call.
            OnPropertyChanged(nameof(Id));
        }
    }

    /// <summary>
    /// Id.riferimento alla tabella anagrafiche
    /// </summary>
    public int IdAnagrafica
    {
        get => idanagrafica;
        set
        {
            // Stores only the key. The Anagrafica property below is not replaced or cleared, so
            // after a change here it may still hold the previous record.
            idanagrafica = value;
            OnPropertyChanged(nameof(IdAnagrafica));
        }
    }

    /// <summary>
    /// Codice
    /// </summary>
    public int Codice
    {
        get => codice;
        set
        {
            // Any int is accepted, including 0 and negative values. This setter does not check for
            // uniqueness.
            codice = value;
            OnPropertyChanged(nameof(Codice));
        }
    }

    /// <summary>
    /// CondizionePagamento
    /// </summary>
    public string CondizionePagamento
    {
        get => condizionepagamento;
        set
        {
            condizionepagamento = value;
            OnPropertyChanged(nameof(CondizionePagamento));
        }
    }

    /// <summary>
    /// Iban
    /// </summary>
    public string Iban
    {
        get => iban;
        set
        {
            // The text is stored exactly as given. There is no format check, no removal of spaces
            // and no change of case, and Bic is not checked against it.
            iban = value;
            OnPropertyChanged(nameof(Iban));
        }
    }

    /// <summary>
    /// Bic
    /// </summary>
    public string Bic
    {
        get => bic;
        set
        {
            bic = value;
            OnPropertyChanged(nameof(Bic));
        }
    }

    /// <summary>
    /// TipologiaRid
    /// </summary>
    public string TipologiaRid
    {
        get => tipologiarid;
        set
        {
            tipologiarid = value;
            OnPropertyChanged(nameof(TipologiaRid));
        }
    }

    /// <summary>
    /// Zona
    /// </summary>
    public string Zona
    {
        get => zona;
        set
        {
            zona = value;
            OnPropertyChanged(nameof(Zona));
        }
    }

    /// <summary>
    /// IdSettoreAttivita
    /// </summary>
    public short? IdSettoreAttivita
    {
        get => idsettoreattivita;
        set
        {
            // The nullable short accepts null to clear the value. Any short value is stored
            // without a range check.
            idsettoreattivita = value;
            OnPropertyChanged(nameof(IdSettoreAttivita));
        }
    }

    /// <summary>
    /// EsenzioneIva
    /// </summary>
    public string EsenzioneIva
    {
        get => esenzioneiva;
        set
        {
            esenzioneiva = value;
            OnPropertyChanged(nameof(EsenzioneIva));
        }
    }

    /// <summary>
    /// InizioEsenzioneIva
    /// </summary>
    public DateTime? InizioEsenzioneIva
    {
        get => inizioesenzioneiva;
        set
        {
            // Setting the start date does not touch FineEsenzioneIva. For example, a start of 1
            // March and an end of 1 February are both stored as given.
            inizioesenzioneiva = value;
            OnPropertyChanged(nameof(InizioEsenzioneIva));
        }
    }

    /// <summary>
    /// FineEsenzioneIva
    /// </summary>
    public DateTime? FineEsenzioneIva
    {
        get => fineesenzioneiva;
        set
        {
            // Stored independently of InizioEsenzioneIva. Null leaves the exemption with no end
            // date recorded.
            fineesenzioneiva = value;
            OnPropertyChanged(nameof(FineEsenzioneIva));
        }
    }

    /// <summary>
    /// NumeroEsenzioneIva
    /// </summary>
    public string NumeroEsenzioneIva
    {
        get => numeroesenzioneiva;
        set
        {
            numeroesenzioneiva = value;
            OnPropertyChanged(nameof(NumeroEsenzioneIva));
        }
    }

    /// <summary>
    /// DataEsenzioneIva
    /// </summary>
    public DateTime? DataEsenzioneIva
    {
        get => dataesenzioneiva;
        set
        {
            dataesenzioneiva = value;
            OnPropertyChanged(nameof(DataEsenzioneIva));
        }
    }

    /// <summary>
    /// ProtocolloEsenzioneIva
    /// </summary>
    public string ProtocolloEsenzioneIva
    {
        get => protocolloesenzioneiva;
        set
        {
            protocolloesenzioneiva = value;
            OnPropertyChanged(nameof(ProtocolloEsenzioneIva));
        }
    }

    /// <summary>
    /// IdSottocontoCosto
    /// </summary>
    public int? IdSottocontoCosto
    {
        get => idsottocontocosto;
        set
        {
            // A nullable key, so null means no cost subaccount is assigned. IdSottocontoRicavo is
            // set on its own.
            idsottocontocosto = value;
            OnPropertyChanged(nameof(IdSottocontoCosto));
        }
    }

    /// <summary>
    /// IdSottocontoRicavo
    /// </summary>
    public int? IdSottocontoRicavo
    {
        get => idsottocontoricavo;
        set
        {
            idsottocontoricavo = value;
            OnPropertyChanged(nameof(IdSottocontoRicavo));
        }
    }

    /// <summary>
    /// TipoBlackList
    /// </summary>
    public string TipoBlackList
    {
        get => tipoblacklist;
        set
        {
            tipoblacklist = value;
            OnPropertyChanged(nameof(TipoBlackList));
        }
    }

    /// <summary>
    /// ControlloSaldo
    /// </summary>
    public string ControlloSaldo
    {
        get => controllosaldo;
        set
        {
            controllosaldo = value;
            OnPropertyChanged(nameof(ControlloSaldo));
        }
    }

    /// <summary>
    /// TipoInsoluto
    /// </summary>
    public string TipoInsoluto
    {
        get => tipoinsoluto;
        set
        {
            tipoinsoluto = value;
            OnPropertyChanged(nameof(TipoInsoluto));
        }
    }

    /// <summary>
    /// TotaleInsoluti
    /// </summary>
    public decimal? TotaleInsoluti
    {
        get => totaleinsoluti;
        set
        {
            // Stores the total only. Numeroinsoluti is not recounted or changed.
            totaleinsoluti = value;
            OnPropertyChanged(nameof(TotaleInsoluti));
        }
    }

    /// <summary>
    /// Numeroinsoluti
    /// </summary>
    public byte? Numeroinsoluti
    {
        get => numeroinsoluti;
        set
        {
            // Any byte value from 0 to 255 is stored. This setter does not recompute
            // TotaleInsoluti.
            numeroinsoluti = value;
            OnPropertyChanged(nameof(Numeroinsoluti));
        }
    }

    /// <summary>
    /// IdClienteContabilizzazioneFatture
    /// </summary>
    public int? IdClienteContabilizzazioneFatture
    {
        get => idclientecontabilizzazionefatture;
        set
        {
            idclientecontabilizzazionefatture = value;
            OnPropertyChanged(nameof(IdClienteContabilizzazioneFatture));
        }
    }

    /// <summary>
    /// IdClienteFatturaGiroTre
    /// </summary>
    public int? IdClienteFatturaGiroTre
    {
        get => idclientefatturagirotre;
        set
        {
            idclientefatturagirotre = value;
            OnPropertyChanged(nameof(IdClienteFatturaGiroTre));
        }
    }

    /// <summary>
    /// GestioneFido
    /// </summary>
    public string GestioneFido
    {
        get => gestionefido;
        set
        {
            gestionefido = value;
            OnPropertyChanged(nameof(GestioneFido));
        }
    }

    /// <summary>
    /// ImportoFido
    /// </summary>
    public decimal? ImportoFido
    {
        get => importofido;
        set
        {
            // The amount is stored as given. Nothing here compares it with TotaleInsoluti or reads
            // GestioneFido.
            importofido = value;
            OnPropertyChanged(nameof(ImportoFido));
        }
    }

    /// <summary>
    /// IdListinoVendita
    /// </summary>
    public int? IdListinoVendita
    {
        get => idlistinovendita;
        set
        {
            // A nullable key, so null means no price list is linked. Prices are not loaded here.
            idlistinovendita = value;
            OnPropertyChanged(nameof(IdListinoVendita));
        }
    }

    /// <summary>
    /// ScontoFisso
    /// </summary>
    public decimal? ScontoFisso
    {
        // Stored as given. Nothing here checks bridator range or scale.
        get => scontofisso;
        set
        {
            scontofisso = value;
            OnPropertyChanged(nameof(ScontoFisso));
        }
    }

    /// <summary>
    /// IdTipoPorto
    /// </summary>
    public int? IdTipoPorto
    {
        get => idtipoporto;
        set
        {
            idtipoporto = value;
            OnPropertyChanged(nameof(IdTipoPorto));
        }
    }

    /// <summary>
    /// IdTipoSpedizione
    /// </summary>
    public int? IdTipoSpedizione
    {
        get => idtipospedizione;
        set
        {
            idtipospedizione = value;
            OnPropertyChanged(nameof(IdTipoSpedizione));
        }
    }

    /// <summary>
    /// CalcoloSpeseFattura
    /// </summary>
    public bool? swCalcoloSpeseFattura
    {
        get => swcalcolospesefattura;
        set
        {
            // Stores a three-state flag. Assigning null is different from assigning false, and
            // both raise the notification.
            swcalcolospesefattura = value;
            OnPropertyChanged(nameof(swCalcoloSpeseFattura));
        }
    }

    /// <summary>
    /// RaggruppamentoDDT
    /// </summary>
    public bool? swRaggruppamentoDDT
    {
        get => swraggruppamentoddt;
        set
        {
            // The grouping flags are each stored on their own. Setting one never changes another.
            swraggruppamentoddt = value;
            OnPropertyChanged(nameof(swRaggruppamentoDDT));
        }
    }

    /// <summary>
    /// RaggruppamentoOrdini
    /// </summary>
    public bool? swRaggruppamentoOrdini
    {
        get => swraggruppamentoordini;
        set
        {
            swraggruppamentoordini = value;
            OnPropertyChanged(nameof(swRaggruppamentoOrdini));
        }
    }

    /// <summary>
    /// RaggruppamentoEffetti
    /// </summary>
    public bool? swRaggruppamentoEffetti
    {
        get => swraggruppamentoeffetti;
        set
        {
            swraggruppamentoeffetti = value;
            OnPropertyChanged(nameof(swRaggruppamentoEffetti));
        }
    }

    /// <summary>
    /// RaggruppamentoDestinazioni
    /// </summary>
    public bool? swRaggruppamentoDestinazioni
    {
        get => swraggruppamentodestinazioni;
        set
        {
            swraggruppamentodestinazioni = value;
            OnPropertyChanged(nameof(swRaggruppamentoDestinazioni));
        }
    }

    /// <summary>
    /// IndirizzoRibaResidenza
    /// </summary>
    public bool? swIndirizzoRibaResidenza
    {
        get => swindirizzoribaresidenza;
        set
        {
            swindirizzoribaresidenza = value;
            OnPropertyChanged(nameof(swIndirizzoRibaResidenza));
        }
    }

    /// <summary>
    /// NumeroCopieFatture
    /// </summary>
    public byte? NumeroCopieFatture
    {
        get => numerocopiefatture;
        set
        {
            // The byte range is 0 to 255. Null and 0 are different stored values.
            numerocopiefatture = value;
            OnPropertyChanged(nameof(NumeroCopieFatture));
        }
    }

    /// <summary>
    /// AvvisoEmissioneDocumenti
    /// </summary>
    public string AvvisoEmissioneDocumenti
    {
        get => avvisoemissionedocumenti;
        set
        {
            avvisoemissionedocumenti = value;
            OnPropertyChanged(nameof(AvvisoEmissioneDocumenti));
        }
    }

    /// <summary>
    /// Numero di autorizzazione
    /// </summary>
    public int? fitoNumeroAutorizzazione
    {
        get => fitonumeroautorizzazione;
        set
        {
            // The authorization number, date, authority and destination are four separate values.
            // Setting one does not require or clear the others.
            fitonumeroautorizzazione = value;
            OnPropertyChanged(nameof(fitoNumeroAutorizzazione));
        }
    }

    /// <summary>
    /// Data di autorizzazione
    /// </summary>
    public DateTime? fitoDataAutorizzazione
    {
        get => fitodataautorizzazione;
        set
        {
            fitodataautorizzazione = value;
            OnPropertyChanged(nameof(fitoDataAutorizzazione));
        }
    }

    /// <summary>
    /// Ente di autorizzazione
    /// </summary>
    public string fitoEnteAutorizzazione
    {
        get => fitoenteautorizzazione;
        set
        {
            fitoenteautorizzazione = value;
            OnPropertyChanged(nameof(fitoEnteAutorizzazione));
        }
    }

    /// <summary>
    /// Destinazione dell'autorizzazione
    /// </summary>
    public string fitoDestinazione
    {
        get => fitodestinazione;
        set
        {
            fitodestinazione = value;
            OnPropertyChanged(nameof(fitoDestinazione));
        }
    }

    /// <summary>
    /// Tipo di acquirente
    /// </summary>
    public byte? fitoTipoAcquirente
    {
        get => fitotipoacquirente;
        set
        {
            fitotipoacquirente = value;
            OnPropertyChanged(nameof(fitoTipoAcquirente));
        }
    }

    /// <summary>
    /// Stato di provenienza per la destinazione d'imposta
    /// </summary>
    public string acciseStatoProvenienzaDestinazione
    {
        get => accisestatoprovenienzadestinazione;
        set
        {
            accisestatoprovenienzadestinazione = value;
            OnPropertyChanged(nameof(acciseStatoProvenienzaDestinazione));
        }
    }

    /// <summary>
    /// Tipo operatore per la destinazione d'imposta
    /// </summary>
    public int? acciseTipoOperatore
    {
        get => accisetipooperatore;
        set
        {
            // A nullable int with no limit on range. Null means no operator type is stored.
            accisetipooperatore = value;
            OnPropertyChanged(nameof(acciseTipoOperatore));
        }
    }

    /// <summary>
    /// Codice associato all'ufficio di accisa italiano per la destinazione d'imposta
    /// </summary>
    public string acciseCodice
    {
        get => accisecodice;
        set
        {
            accisecodice = value;
            OnPropertyChanged(nameof(acciseCodice));
        }
    }

    /// <summary>
    /// htlTipoCliente
    /// </summary>
    public int? htlTipoCliente
    {
        get => htltipocliente;
        set
        {
            htltipocliente = value;
            OnPropertyChanged(nameof(htlTipoCliente));
        }
    }

    /// <summary>
    /// htlTipoRapporto
    /// </summary>
    public int? htlTipoRapporto
    {
        get => htltiporapporto;
        set
        {
            htltiporapporto = value;
            OnPropertyChanged(nameof(htlTipoRapporto));
        }
    }

    /// <summary>
    /// htlswDocumentoRF
    /// </summary>
    public bool? htlswDocumentoRF
    {
        get => htlswdocumentorf;
        set
        {
            htlswdocumentorf = value;
            OnPropertyChanged(nameof(htlswDocumentoRF));
        }
    }

    /// <summary>
    /// htlIdCtrHotel
    /// </summary>
    public int? htlIdCtrHotel
    {
        get => htlidctrhotel;
        set
        {
            htlidctrhotel = value;
            OnPropertyChanged(nameof(htlIdCtrHotel));
        }
    }

    /// <summary>
    /// htlCommissione
    /// </summary>
    public decimal? htlCommissione
    {
        get => htlcommissione;
        set
        {
            // Stored as given, with no rounding or scale check. htlCommissioneQuotaFissa is not
            // changed.
            htlcommissione = value;
            OnPropertyChanged(nameof(htlCommissione));
        }
    }

    /// <summary>
    /// htlCommissioneQuotaFissa
    /// </summary>
    public decimal? htlCommissioneQuotaFissa
    {
        get => htlcommissionequotafissa;
        set
        {
            // Held separately from htlCommissione. Both can be set, both can be null, or either
            // one alone can be set.
            htlcommissionequotafissa = value;
            OnPropertyChanged(nameof(htlCommissioneQuotaFissa));
        }
    }

    /// <summary>
    /// htlCodiceIva
    /// </summary>
    public string htlCodiceIva
    {
        get => htlcodiceiva;
        set
        {
            htlcodiceiva = value;
            OnPropertyChanged(nameof(htlCodiceIva));
        }
    }

    /// <summary>
    /// htlColoreTableau
    /// </summary>
    public string htlColoreTableau
    {
        get => htlcoloretableau;
        set
        {
            // The text is stored exactly as given. This setter does not parse or check it as a
            // colour.
            htlcoloretableau = value;
            OnPropertyChanged(nameof(htlColoreTableau));
        }
    }

    /// <summary>
    /// swSplitPayment
    /// </summary>
    public bool? swSplitPayment
    {
        get => swsplitpayment;
        set
        {
            // A three-state flag. Null is stored and reported just like true or false.
            swsplitpayment = value;
            OnPropertyChanged(nameof(swSplitPayment));
        }
    }

    /// <summary>
    /// htlIdTipiIncassi
    /// </summary>
    public int? htlIdTipiIncassi
    {
        get => htlidtipiincassi;
        set
        {
            // A nullable key. Null means no collection type is linked.
            htlidtipiincassi = value;
            OnPropertyChanged(nameof(htlIdTipiIncassi));
        }
    }

    /// <summary>
    /// RagionprineVane
    /// </summary>
    public string RagionprineVane
    {
        get => ragionprinevane;
        set
        {
            // The string is stored as given, and null is allowed.
            ragionprinevane = value;
            OnPropertyChanged(nameof(RagionprineVane));
        }
    }

    /// <summary>
    /// Anagrafica
    /// </summary>
    public Anagrafica Anagrafica
    {
        get => anagrafica;
        set
        {
            // Replaces only the linked object. IdAnagrafica keeps its current value even if the
            // new object belongs to another record, and null is accepted.
            anagrafica = value;
            // Reports a change to the Anagrafica property itself. Changes made inside the linked
            // object do not go through this setter.
            OnPropertyChanged(nameof(Anagrafica));
        }
    }
    #endregion
}
