/*
 * Holds one customer or supplier record as a bindable model. Each property stores its own backing
 * field and calls the inherited OnPropertyChanged on every assignment, so bound views refresh
 * after each set. Attributes from Libreria such as LunghezzaMax and CifreIntere put length and
 * digit limits on many properties as metadata; the setters do not check them and store any value
 * of the declared type. The IDataErrorInfo members make a nonzero Codice the only required-field
 * rule, and they update the inherited IsValid as a side effect. The record also holds related
 * Anagrafica, Anagraficadati770 and Tabelle objects next to its plain id columns.
 */
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using System;

namespace ClientiFornitori.Model
{
    public class Clifor : ZENRELORModel, System.ComponentModel.IDataErrorInfo
    {
        /// <summary>
        /// Backing fields, one per property below. The nullable types let a column stay unset
        /// (null) rather than forcing a default, while id, idanagrafica and codice are plain ints
        /// that start at 0.
        /// </summary>
        int id;
        int idanagrafica;
        int codice;
        string condizionepagamento;
        string iban;
        string bic;
        string tipologiarid;
        string zona;
        short? idsettoreattivita;
        string esenzioneiva;
        DateTime? inizioesenzioneiva;
        DateTime? fineesenzioneiva;
        string numeroesenzioneiva;
        DateTime? dataesenzioneiva;
        string protocolloesenzioneiva;
        int? idsottocontocosto;
        int? idsottocontoricavo;
        string tipoblacklist;
        string controllosaldo;
        string tipoinsoluto;
        decimal? totaleinsoluti;
        byte? numeroinsoluti;
        int? idclientecontabilizzazionefatture;
        int? idclientefatturagirotre;
        string gestionefido;
        decimal? importofido;
        int? idlistinovendita;
        decimal? scontofisso;
        int? idtipoporto;
        int? idtipospedizione;
        bool? swcalcolospesefattura;
        bool? swraggruppamentoddt;
        bool? swraggruppamentoordini;
        bool? swraggruppamentoeffetti;
        bool? swraggruppamentodestinazioni;
        bool? swindirizzoribaresidenza;
        byte? numerocopiefatture;
        string avvisoemissionedocumenti;
        int? fitonumeroautorizzazione;
        DateTime? fitodataautorizzazione;
        string fitoenteautorizzazione;
        int? fitoidsoggettoautorizzato;
        DateTime? fitodatascadenzaautorizzazione;
        string accisestatoprovenienzadestinazione;
        int? accisetipooperatore;
        string accisecodice;
        int? htltipocliente;
        int? htltiporapporto;
        bool? htlswdocumentorf;
        int? htlidctrhotel;
        decimal? htlcommissione;
        decimal? htlcommissionequotafissa;
        string htlcodiceiva;
        bool? htlswtassasoggiorno;
        int? htlcanale;
        int? idvettore;
        bool? swschedariepilogativa;
        bool? swspesometro;
        int? htlmercato;
        bool? swsplitpayment;
        bool? swstampacodicecatalogo;
        bool? swinviodocumentipdf;
        string indirizzoemailinviodocumenti;
        int? htlgiornianticipoacconto;
        DateTime? datafineutilizzo;
        int? idcliforaccorpastames;
        bool? swfatturevenditara;
        int? giornosettimanachiusura;
        TimeSpan? orarioconsegnamerceda;
        TimeSpan? orarioconsegnamercea;
        int? giornosettimanachiusura02;
        TimeSpan? orarioconsegnamerceda02;
        TimeSpan? orarioconsegnamercea02;
        int? siancodice;
        bool? sianswinviato;
        bool? htlswarrotondasconto;
        bool? swinviodatifatture;
        int? idrappresentantefiscale;
        int? idtipocambio;
        int? htlidtipiincassi;
        bool? swrichiestainformazionipa;
        int? idcausaleacquistofe;
        int? idcausalevenditafe;
        string codiceivafe;
        bool? swesenzioneconai;
        bool? swautofattura;
        int? idcausaleacquistoncfe;
        int? idcausalevenditancfe;
        bool? swescludife;
        int? idcancellationpolicy;
        int? giorniultimaconsegna;
        string mandatorid;
        DateTime? sottoscrizionemandatorid;
        string htlaccomodationcode;
        string htlsapvendornumber;
        bool? htlswelencoclientifattura;
        bool? htlswinvoicejet2;
        string htltipoinvoicejet2;
        decimal? importoesenzioneiva;
        bool? swcommissionechannel;
        /// <summary>
        /// Object references to related records, kept apart from the numeric id fields above;
        /// nothing in this class keeps idanagrafica and anagrafica consistent with each other.
        /// </summary>
        Anagrafica anagrafica;
        Anagraficadati770 anagrafica770;
        Tabelle htlcoloretableau;
        bool selezionato;
        string ragionprinevane;
        /// <summary>
        /// Like every setter here, this one has no equality check, so assigning the current value
        /// still raises a change notification.
        /// </summary>
        public int Id { get => id; set { id = value; OnPropertyChanged(); } }
        /// <summary>
        /// Setting this id does not load or replace the Anagrafica object, and setting Anagrafica
        /// does not update this id; callers must keep both in step.
        /// </summary>
        public int IdAnagrafica { get => idanagrafica; set { idanagrafica = value; OnPropertyChanged(); } }
        /// <summary>
        /// Codice is the one field the indexer requires: the value 0, which is also the default for
        /// a new instance, counts as missing.
        /// </summary>
        [Libreria.CifreIntere(6)]
        public int Codice { get => codice; set { codice = value; OnPropertyChanged(); } }
        [Libreria.LunghezzaMax(10)]
        public string CondizionePagamento { get => condizionepagamento; set { condizionepagamento = value; OnPropertyChanged(); } }
        /// <summary>
        /// LunghezzaMax(40) is the only limit attached to the IBAN text; the setter accepts any
        /// string, including null or one longer than 40 characters.
        /// </summary>
        [Libreria.LunghezzaMax(40)]
        public string Iban { get => iban; set { iban = value; OnPropertyChanged(); } }
        [Libreria.LunghezzaMax(11)]
        public string Bic { get => bic; set { bic = value; OnPropertyChanged(); } }
        /// <summary>
        /// Single-character codes such as this one, TipoBlackList, ControlloSaldo and TipoInsoluto
        /// carry LunghezzaMax(1), but they are stored as strings, not chars.
        /// </summary>
        [Libreria.LunghezzaMax(1)]
        public string TipologiaRid { get => tipologiarid; set { tipologiarid = value; OnPropertyChanged(); } }
        [Libreria.LunghezzaMax(10)]
        public string Zona { get => zona; set { zona = value; OnPropertyChanged(); } }
        public short? IdSettoreAttivita { get => idsettoreattivita; set { idsettoreattivita = value; OnPropertyChanged(); } }
        [Libreria.LunghezzaMax(10)]
        public string EsenzioneIva { get => esenzioneiva; set { esenzioneiva = value; OnPropertyChanged(); } }
        public DateTime? InizioEsenzioneIva { get => inizioesenzioneiva; set { inizioesenzioneiva = value; OnPropertyChanged(); } }
        public DateTime? FineEsenzioneIva { get => fineesenzioneiva; set { fineesenzioneiva = value; OnPropertyChanged(); } }
        [Libreria.LunghezzaMax(10)]
        public string NumeroEsenzioneIva { get => numeroesenzioneiva; set { numeroesenzioneiva = value; OnPropertyChanged(); } }
        public DateTime? DataEsenzioneIva { get => dataesenzioneiva; set { dataesenzioneiva = value; OnPropertyChanged(); } }
        [Libreria.LunghezzaMax(23)]
        public string ProtocolloEsenzioneIva { get => protocolloesenzioneiva; set { protocolloesenzioneiva = value; OnPropertyChanged(); } }
        public int? IdSottocontoCosto { get => idsottocontocosto; set { idsottocontocosto = value; OnPropertyChanged(); } }
        public int? IdSottocontoRicavo { get => idsottocontoricavo; set { idsottocontoricavo = value; OnPropertyChanged(); } }
        [Libreria.LunghezzaMax(1)]
        public string TipoBlackList { get => tipoblacklist; set { tipoblacklist = value; OnPropertyChanged(); } }
        [Libreria.LunghezzaMax(1)]
        public string ControlloSaldo { get => controllosaldo; set { controllosaldo = value; OnPropertyChanged(); } }
        [Libreria.LunghezzaMax(1)]
        public string TipoInsoluto { get => tipoinsoluto; set { tipoinsoluto = value; OnPropertyChanged(); } }
        /// <summary>
        /// Money amounts pair CifreIntere with CifreDecimali(2); the decimal? type itself accepts
        /// any scale, so the attributes are the only place the limits appear.
        /// </summary>
        [Libreria.CifreIntere(9), Libreria.CifreDecimali(2)]
        public decimal? TotaleInsoluti { get => totaleinsoluti; set { totaleinsoluti = value; OnPropertyChanged(); } }
        [Libreria.CifreIntere(2)]
        public byte? Numeroinsoluti { get => numeroinsoluti; set { numeroinsoluti = value; OnPropertyChanged(); } }
        public int? IdClienteContabilizzazioneFatture { get => idclientecontabilizzazionefatture; set { idclientecontabilizzazionefatture = value; OnPropertyChanged(); } }
        public int? IdClienteFatturaGiroTre { get => idclientefatturagirotre; set { idclientefatturagirotre = value; OnPropertyChanged(); } }
        /// <summary>
        /// Unlike the other short text codes, this string has no length attribute, so bridator length is
        /// not limited by an attribute here.
        /// </summary>
        public string GestioneFido { get => gestionefido; set { gestionefido = value; OnPropertyChanged(); } }
        [Libreria.CifreIntere(9), Libreria.CifreDecimali(2)]
        public decimal? ImportoFido { get => importofido; set { importofido = value; OnPropertyChanged(); } }
        public int? IdListinoVendita { get => idlistinovendita; set { idlistinovendita = value; OnPropertyChanged(); } }
        [Libreria.CifreIntere(2), Libreria.CifreDecimali(2)]
        public decimal? ScontoFisso { get => scontofisso; set { scontofisso = value; OnPropertyChanged(); } }
        public int? IdTipoPorto { get => idtipoporto; set { idtipoporto = value; OnPropertyChanged(); } }
        public int? IdTipoSpedizione { get => idtipospedizione; set { idtipospedizione = value; OnPropertyChanged(); } }
        /// <summary>
        /// Flags are bool? and so have three states. The constructor sets this one and the next
        /// five to false and swInvioDatiFatture to true, while every other sw flag starts as null.
        /// </summary>
        public bool? swCalcoloSpeseFattura { get => swcalcolospesefattura; set { swcalcolospesefattura = value; OnPropertyChanged(); } }
        public bool? swRaggruppamentoDDT { get => swraggruppamentoddt; set { swraggruppamentoddt = value; OnPropertyChanged(); } }
        public bool? swRaggruppamentoOrdini { get => swraggruppamentoordini; set { swraggruppamentoordini = value; OnPropertyChanged(); } }
        public bool? swRaggruppamentoEffetti { get => swraggruppamentoeffetti; set { swraggruppamentoeffetti = value; OnPropertyChanged(); } }
        public bool? swRaggruppamentoDestinazioni { get => swraggruppamentodestinazioni; set { swraggruppamentodestinazioni = value; OnPropertyChanged(); } }
        public bool? swIndirizzoRibaResidenza { get => swindirizzoribaresidenza; set { swindirizzoribaresidenza = value; OnPropertyChanged(); } }
        /// <summary>
        /// NumeroCopieFatture is a byte? marked CifreIntere(1); null means no count has been set,
        /// which is different from 0.
        /// </summary>
        [Libreria.CifreIntere(1)]
        public byte? NumeroCopieFatture { get => numerocopiefatture; set { numerocopiefatture = value; OnPropertyChanged(); } }
        [Libreria.LunghezzaMax(999)]
        public string AvvisoEmissioneDocumenti { get => avvisoemissionedocumenti; set { avvisoemissionedocumenti = value; OnPropertyChanged(); } }
        [Libreria.CifreIntere(6)]
        public int? fitoNumeroAutorizzazione { get => fitonumeroautorizzazione; set { fitonumeroautorizzazione = value; OnPropertyChanged(); } }
        public DateTime? fitoDataAutorizzazione { get => fitodataautorizzazione; set { fitodataautorizzazione = value; OnPropertyChanged(); } }
        [Libreria.LunghezzaMax(50)]
        public string fitoEnteAutorizzazione { get => fitoenteautorizzazione; set { fitoenteautorizzazione = value; OnPropertyChanged(); } }
        public int? FitoIdSoggettoAutorizzato { get => fitoidsoggettoautorizzato; set { fitoidsoggettoautorizzato = value; OnPropertyChanged(); } }
        public DateTime? FitoDataScadenzaAutorizzazione { get => fitodatascadenzaautorizzazione; set { fitodatascadenzaautorizzazione = value; OnPropertyChanged(); } }
        [Libreria.LunghezzaMax(4)]
        public string acciseStatoProvenienzaDestinazione { get => accisestatoprovenienzadestinazione; set { accisestatoprovenienzadestinazione = value; OnPropertyChanged(); } }
        [Libreria.CifreIntere(6)]
        public int? acciseTipoOperatore { get => accisetipooperatore; set { accisetipooperatore = value; OnPropertyChanged(); } }
        [Libreria.LunghezzaMax(13)]
        public string acciseCodice { get => accisecodice; set { accisecodice = value; OnPropertyChanged(); } }
        /// <summary>
        /// The htl-prefixed properties form one group of ints, flags, amounts and codes. Only
        /// htlCommissione, htlCommissioneQuotaFissa and htlCodiceIva carry digit or length
        /// attributes.
        /// </summary>
        public int? htlTipoCliente { get => htltipocliente; set { htltipocliente = value; OnPropertyChanged(); } }
        public int? htlTipoRapporto { get => htltiporapporto; set { htltiporapporto = value; OnPropertyChanged(); } }
        public bool? htlswDocumentoRF { get => htlswdocumentorf; set { htlswdocumentorf = value; OnPropertyChanged(); } }
        public int? htlIdCtrHotel { get => htlidctrhotel; set { htlidctrhotel = value; OnPropertyChanged(); } }
        [Libreria.CifreIntere(2), Libreria.CifreDecimali(2)]
        public decimal? htlCommissione { get => htlcommissione; set { htlcommissione = value; OnPropertyChanged(); } }
        [Libreria.CifreIntere(2), Libreria.CifreDecimali(2)]
        public decimal? htlCommissioneQuotaFissa { get => htlcommissionequotafissa; set { htlcommissionequotafissa = value; OnPropertyChanged(); } }
        [Libreria.LunghezzaMax(10)]
        public string htlCodiceIva { get => htlcodiceiva; set { htlcodiceiva = value; OnPropertyChanged(); } }
        public bool? htlswTassaSoggiorno { get => htlswtassasoggiorno; set { htlswtassasoggiorno = value; OnPropertyChanged(); } }
        public int? htlCanale { get => htlcanale; set { htlcanale = value; OnPropertyChanged(); } }
        public int? IdVettore { get => idvettore; set { idvettore = value; OnPropertyChanged(); } }
        public bool? swSchedaRiepilogativa { get => swschedariepilogativa; set { swschedariepilogativa = value; OnPropertyChanged(); } }
        public bool? swSpesometro { get => swspesometro; set { swspesometro = value; OnPropertyChanged(); } }
        public int? htlMercato { get => htlmercato; set { htlmercato = value; OnPropertyChanged(); } }
        public bool? swSplitPayment { get => swsplitpayment; set { swsplitpayment = value; OnPropertyChanged(); } }
        public bool? swStampaCodiceCatalogo { get => swstampacodicecatalogo; set { swstampacodicecatalogo = value; OnPropertyChanged(); } }
        public bool? swInvioDocumentiPdf { get => swinviodocumentipdf; set { swinviodocumentipdf = value; OnPropertyChanged(); } }
        [Libreria.LunghezzaMax(100)]
        public string IndirizzoEmailInvioDocumenti { get => indirizzoemailinviodocumenti; set { indirizzoemailinviodocumenti = value; OnPropertyChanged(); } }
        public int? htlGiorniAnticipoAcconto { get => htlgiornianticipoacconto; set { htlgiornianticipoacconto = value; OnPropertyChanged(); } }
        public DateTime? DataFineUtilizzo { get => datafineutilizzo; set { datafineutilizzo = value; OnPropertyChanged(); } }
        public int? IdCliforAccorpaStames { get => idcliforaccorpastames; set { idcliforaccorpastames = value; OnPropertyChanged(); } }
        public bool? swFattureVenditaRA { get => swfatturevenditara; set { swfatturevenditara = value; OnPropertyChanged(); } }
        /// <summary>
        /// Two independent slots, this one and the 02 set, each hold a closing weekday and a
        /// delivery window. Nothing here checks that the Da time comes before the A time or that
        /// the weekday number falls in a given range.
        /// </summary>
        public int? GiornoSettimanaChiusura { get => giornosettimanachiusura; set { giornosettimanachiusura = value; OnPropertyChanged(); } }
        public TimeSpan? OrarioConsegnaMerceDa { get => orarioconsegnamerceda; set { orarioconsegnamerceda = value; OnPropertyChanged(); } }
        public TimeSpan? OrarioConsegnaMerceA { get => orarioconsegnamercea; set { orarioconsegnamercea = value; OnPropertyChanged(); } }
        public int? GiornoSettimanaChiusura02 { get => giornosettimanachiusura02; set { giornosettimanachiusura02 = value; OnPropertyChanged(); } }
        public TimeSpan? OrarioConsegnaMerceDa02 { get => orarioconsegnamerceda02; set { orarioconsegnamerceda02 = value; OnPropertyChanged(); } }
        public TimeSpan? OrarioConsegnaMerceA02 { get => orarioconsegnamercea02; set { orarioconsegnamercea02 = value; OnPropertyChanged(); } }
        [Libreria.CifreIntere(10)]
        public int? sianCodice { get => siancodice; set { siancodice = value; OnPropertyChanged(); } }
        public bool? sianswInviato { get => sianswinviato; set { sianswinviato = value; OnPropertyChanged(); } }
        public bool? htlswArrotondaSconto { get => htlswarrotondasconto; set { htlswarrotondasconto = value; OnPropertyChanged(); } }
        public bool? swInvioDatiFatture { get => swinviodatifatture; set { swinviodatifatture = value; OnPropertyChanged(); } }
        public int? IdRappresentanteFiscale { get => idrappresentantefiscale; set { idrappresentantefiscale = value; OnPropertyChanged(); } }
        public int? IdTipoCambio { get => idtipocambio; set { idtipocambio = value; OnPropertyChanged(); } }
        public int? htlIdTipiIncassi { get => htlidtipiincassi; set { htlidtipiincassi = value; OnPropertyChanged(); } }
        public bool? swRichiestaInformazioniPA { get => swrichiestainformazionipa; set { swrichiestainformazionipa = value; OnPropertyChanged(); } }
        /// <summary>
        /// Two FE causale ids for purchase and sale, paired with the NcFE ids further down. They
        /// are independent nullable ints with no cross-check between them.
        /// </summary>
        public int? IdCausaleAcquistoFE { get => idcausaleacquistofe; set { idcausaleacquistofe = value; OnPropertyChanged(); } }
        public int? IdCausaleVenditaFE { get => idcausalevenditafe; set { idcausalevenditafe = value; OnPropertyChanged(); } }
        [Libreria.LunghezzaMax(10)]
        public string CodiceIvaFE { get => codiceivafe; set { codiceivafe = value; OnPropertyChanged(); } }
        public bool? swEsenzioneConai { get => swesenzioneconai; set { swesenzioneconai = value; OnPropertyChanged(); } }
        public bool? swAutofattura { get => swautofattura; set { swautofattura = value; OnPropertyChanged(); } }
        public int? IdCausaleAcquistoNcFE { get => idcausaleacquistoncfe; set { idcausaleacquistoncfe = value; OnPropertyChanged(); } }
        public int? IdCausaleVenditaNcFE { get => idcausalevenditancfe; set { idcausalevenditancfe = value; OnPropertyChanged(); } }
        public bool? swEscludiFE { get => swescludife; set { swescludife = value; OnPropertyChanged(); } }
        public int? IdCancellationPolicy { get => idcancellationpolicy; set { idcancellationpolicy = value; OnPropertyChanged(); } }
        [Libreria.CifreIntere(2)]
        public int? GiorniUltimaConsegna { get => giorniultimaconsegna; set { giorniultimaconsegna = value; OnPropertyChanged(); } }
        [Libreria.LunghezzaMax(10)]
        public string MandatoRid { get => mandatorid; set { mandatorid = value; OnPropertyChanged(); } }
        public DateTime? SottoscrizioneMandatoRid { get => sottoscrizionemandatorid; set { sottoscrizionemandatorid = value; OnPropertyChanged(); } }
        /// <summary>
        /// These htl strings carry no length attribute, unlike most other text properties.
        /// </summary>
        public string htlAccomodationCode { get => htlaccomodationcode; set { htlaccomodationcode = value; OnPropertyChanged(); } }
        public string htlSapVendorNumber { get => htlsapvendornumber; set { htlsapvendornumber = value; OnPropertyChanged(); } }
        public bool? htlswElencoClientiFattura { get => htlswelencoclientifattura; set { htlswelencoclientifattura = value; OnPropertyChanged(); } }
        public bool? htlswInvoiceJet2 { get => htlswinvoicejet2; set { htlswinvoicejet2 = value; OnPropertyChanged(); } }
        public string htlTipoInvoiceJet2 { get => htltipoinvoicejet2; set { htltipoinvoicejet2 = value; OnPropertyChanged(); } }
        /// <summary>
        /// This amount uses CifreIntere(8), one integer digit fewer than TotaleInsoluti and
        /// ImportoFido, which use 9.
        /// </summary>
        [Libreria.CifreIntere(8), Libreria.CifreDecimali(2)]
        public decimal? ImportoEsenzioneIVA { get => importoesenzioneiva; set { importoesenzioneiva = value; OnPropertyChanged(); } }
        public bool? swCommissioneChannel { get => swcommissionechannel; set { swcommissionechannel = value; OnPropertyChanged(); } }

        /// <summary>
        /// The object-level error is always null, so binding sees no record-wide error message;
        /// every validation result comes from the column indexer below.
        /// </summary>
        public string Error => null;
        /// <summary>
        /// The indexer is queried by WPF binding once per bound column, and every query first
        /// resets IsValid to true and then recomputes it. IsValid therefore always reflects only
        /// whether Codice is set, whatever column is asked about, and the last query decides bridator
        /// value. Add any new required-field check inside this same getter, or a later query for
        /// another column will overwrite it.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                // This text is returned only when the queried column is Codice; queries for any
                // other column return null even while the record is invalid.
                string strErrorMessage = "Campo obbligatorio";
                string strResult = null;

                // Traces: with Codice 0 and column "Iban", IsValid becomes false and null is
                // returned; with column "Codice", "Campo obbligatorio" is returned; with Codice
                // 123, IsValid stays true and every column gets null.
                if (Codice == 0)
                {
                    IsValid = false;
                    // The string == comparison is ordinal and case-sensitive, so "codice" or
                    // "CODICE" would not match and would get null.
                    if (columnName == "Codice")
                        strResult = strErrorMessage;
                }

                // A null result tells the binding engine that the column has no error.
                return strResult;
            }
        }
        /// <summary>
        /// The defaults go through the property setters, so each of these seven assignments raises
        /// OnPropertyChanged while the object is being built. Codice stays 0, so a new instance
        /// reports itself invalid the first time the indexer is queried.
        /// </summary>
        public Clifor()
        {
            swCalcoloSpeseFattura = false;
            swRaggruppamentoDDT = false;
            swRaggruppamentoOrdini = false;
            swRaggruppamentoEffetti = false;
            swRaggruppamentoDestinazioni = false;
            swIndirizzoRibaResidenza = false;
            swInvioDatiFatture = true;
        }
        /// <summary>
        /// Navigation properties that hold whole related objects. They can be null, and assigning
        /// them has no effect on IdAnagrafica.
        /// </summary>
        public Anagrafica Anagrafica { get => anagrafica; set { anagrafica = value; OnPropertyChanged(); } }
        public Anagraficadati770 Anagrafica770 { get => anagrafica770; set { anagrafica770 = value; OnPropertyChanged(); } }
        /// <summary>
        /// The LunghezzaMax(20) attribute is attached here to a Tabelle object reference, not to a
        /// string.
        /// </summary>
        [Libreria.LunghezzaMax(20)]
        public Tabelle htlColoreTableau { get => htlcoloretableau; set { htlcoloretableau = value; OnPropertyChanged(); } }
        /// <summary>
        /// Selezionato and RagionprineVane carry view state and a display name alongside the stored
        /// fields. They also notify on every change so list selections and captions refresh.
        /// </summary>
        public bool Selezionato { get => selezionato; set { selezionato = value; OnPropertyChanged(); } }
        /// <summary>
        /// No member of this class assigns RagionprineVane; it keeps whatever value a caller sets.
        /// </summary>
        public string RagionprineVane { get => ragionprinevane; set { ragionprinevane = value; OnPropertyChanged(); } }
    }
}
