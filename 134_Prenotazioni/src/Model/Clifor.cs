/*
 * Carries one record as a flat set of settable properties, each backed by a private field. Every
 * setter writes its field and then calls the inherited OnPropertyChanged with the property name as
 * a string literal, so that literal has to change along with any rename. There is no validation,
 * cross-field rule or computed value: ranges, date order and the meaning of the stored ids are
 * left to callers. Most value-type fields are nullable, so null means not set, while Id,
 * IdAnagrafica and Codice start at 0.
 */
using System;
using Libreria;

namespace Prenotazioni.Model
{
    /// <summary>
    /// Serializable runtime serialization works on the private fields rather than the properties,
    /// so the field names, not the property names, define the serialized form.
    /// </summary>
    [Serializable]
    public class Clifor: ZENRELORModel
    {
        /// <summary>
        /// id, idanagrafica and codice are non-nullable ints, so a new instance reads 0 for them,
        /// and that cannot be told apart from a stored zero.
        /// </summary>
        private int id;
        private int idanagrafica;
        private string ragionprinevane;
        private string descrizioneinterna;
        private int codice;
        private string condizionepagamento;
        private string iban;
        private string bic;
        private string tipologiarid;
        private string zona;
        /// <summary>
        /// short? holds only -32768 to 32767, a narrower range than the int? ids around it.
        /// </summary>
        private short? idsettoreattivita;
        private string esenzioneiva;
        /// <summary>
        /// The exemption start and end dates are independent nullables; nothing here checks that
        /// the start is on or before the end, or that both are set together.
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
        /// The total and the count of insoluti are stored separately; no code derives one from the
        /// other, so updating one leaves the other as it was.
        /// </summary>
        private decimal? totaleinsoluti;
        /// <summary>
        /// byte? caps the count at 255; assigning an int needs a cast, and in an unchecked context
        /// 256 becomes 0 and 300 becomes 44 (300 - 256).
        /// </summary>
        private byte? numeroinsoluti;
        private int? idclientecontabilizzazionefatture;
        private int? idclientefatturagirotre;
        private string gestionefido;
        /// <summary>
        /// Decimal amounts carry no scale or sign limit here; a negative or very large value is
        /// stored as given.
        /// </summary>
        private decimal? importofido;
        private int? idlistinovendita;
        private decimal? scontofisso;
        private int? idtipoporto;
        private int? idtipospedizione;
        /// <summary>
        /// The sw-prefixed flags are bool?, so each has three states: true, false and null; code
        /// reading them must handle null, for example with == true or GetValueOrDefault().
        /// </summary>
        private bool? swcalcolospesefattura;
        private bool? swraggruppamentoddt;
        private bool? swraggruppamentoordini;
        private bool? swraggruppamentoeffetti;
        private bool? swraggruppamentodestinazioni;
        private bool? swindirizzoribaresidenza;
        /// <summary>
        /// Copy count is byte?, 0 to 255, with null distinct from 0.
        /// </summary>
        private byte? numerocopiefatture;
        private string avvisoemissionedocumenti;
        /// <summary>
        /// The fito-prefixed fields are independent of one another; setting one leaves the others
        /// unchanged, and nothing requires the group to be filled together.
        /// </summary>
        private int? fitonumeroautorizzazione;
        private DateTime? fitodataautorizzazione;
        private string fitoenteautorizzazione;
        private string fitodestinazione;
        private byte? fitotipoacquirente;
        private string accisestatoprovenienzadestinazione;
        private int? accisetipooperatore;
        private string accisecodice;
        /// <summary>
        /// The htl-prefixed ids such as htlidctrhotel, htlcanale and htlmercato are bare int?
        /// numbers; nothing at this level loads or checks the records they refer to.
        /// </summary>
        private int? htltipocliente;
        private int? htltiporapporto;
        private bool? htlswdocumentorf;
        private int? htlidctrhotel;
        /// <summary>
        /// htlcommissione and htlcommissionequotafissa are separate decimal? values; nothing here
        /// combines them into a single amount.
        /// </summary>
        private decimal? htlcommissione;
        private decimal? htlcommissionequotafissa;
        private string htlcodiceiva;
        /// <summary>
        /// htlcoloretableau is a free string with no format check.
        /// </summary>
        private string htlcoloretableau;
        private bool? htlswtassasoggiorno;
        private int? htlcanale;
        private int? htlmercato;
        private int? htlgiornianticipoacconto;
        private bool? htlswarrotondasconto;
        private int? idtipocambio;

        /// <summary>
        /// No equality check precedes OnPropertyChanged, so every assignment makes the call,
        /// including one that writes the same value back.
        /// </summary>
        public int Id { get => id; set { id = value; OnPropertyChanged("Id"); }}
        public int IdAnagrafica { get => idanagrafica; set { idanagrafica = value; OnPropertyChanged("IdAnagrafica"); }}
        /// <summary>
        /// Each literal repeats its property name exactly, odd spelling included; a property
        /// renamed without its literal would call OnPropertyChanged with the old name.
        /// </summary>
        public string RagionprineVane { get => ragionprinevane; set { ragionprinevane = value; OnPropertyChanged("RagionprineVane"); }}
        public string DescrizioneInterna { get => descrizioneinterna; set { descrizioneinterna = value; OnPropertyChanged("DescrizioneInterna"); }}
        public int Codice { get => codice; set { codice = value; OnPropertyChanged("Codice"); }}
        public string CondizionePagamento { get => condizionepagamento; set { condizionepagamento = value; OnPropertyChanged("CondizionePagamento"); }}
        public string Iban { get => iban; set { iban = value; OnPropertyChanged("Iban"); }}
        public string Bic { get => bic; set { bic = value; OnPropertyChanged("Bic"); }}
        public string TipologiaRid { get => tipologiarid; set { tipologiarid = value; OnPropertyChanged("TipologiaRid"); }}
        public string Zona { get => zona; set { zona = value; OnPropertyChanged("Zona"); }}
        public short? IdSettoreAttivita { get => idsettoreattivita; set { idsettoreattivita = value; OnPropertyChanged("IdSettoreAttivita"); }}
        public string EsenzioneIva { get => esenzioneiva; set { esenzioneiva = value; OnPropertyChanged("EsenzioneIva"); }}
        public DateTime? InizioEsenzioneIva { get => inizioesenzioneiva; set { inizioesenzioneiva = value; OnPropertyChanged("InizioEsenzioneIva"); }}
        public DateTime? FineEsenzioneIva { get => fineesenzioneiva; set { fineesenzioneiva = value; OnPropertyChanged("FineEsenzioneIva"); }}
        public string NumeroEsenzioneIva { get => numeroesenzioneiva; set { numeroesenzioneiva = value; OnPropertyChanged("NumeroEsenzioneIva"); }}
        public DateTime? DataEsenzioneIva { get => dataesenzioneiva; set { dataesenzioneiva = value; OnPropertyChanged("DataEsenzioneIva"); }}
        public string ProtocolloEsenzioneIva { get => protocolloesenzioneiva; set { protocolloesenzioneiva = value; OnPropertyChanged("ProtocolloEsenzioneIva"); }}
        public int? IdSottocontoCosto { get => idsottocontocosto; set { idsottocontocosto = value; OnPropertyChanged("IdSottocontoCosto"); }}
        public int? IdSottocontoRicavo { get => idsottocontoricavo; set { idsottocontoricavo = value; OnPropertyChanged("IdSottocontoRicavo"); }}
        public string TipoBlackList { get => tipoblacklist; set { tipoblacklist = value; OnPropertyChanged("TipoBlackList"); }}
        public string ControlloSaldo { get => controllosaldo; set { controllosaldo = value; OnPropertyChanged("ControlloSaldo"); }}
        public string TipoInsoluto { get => tipoinsoluto; set { tipoinsoluto = value; OnPropertyChanged("TipoInsoluto"); }}
        public decimal? TotaleInsoluti { get => totaleinsoluti; set { totaleinsoluti = value; OnPropertyChanged("TotaleInsoluti"); }}
        public byte? Numeroinsoluti { get => numeroinsoluti; set { numeroinsoluti = value; OnPropertyChanged("Numeroinsoluti"); }}
        public int? IdClienteContabilizzazioneFatture { get => idclientecontabilizzazionefatture; set { idclientecontabilizzazionefatture = value; OnPropertyChanged("IdClienteContabilizzazioneFatture"); }}
        /// <summary>
        /// IdClienteContabilizzazioneFatture and IdClienteFatturaGiroTre are int? ids stored as
        /// bare numbers; nothing here loads or checks what they point to.
        /// </summary>
        public int? IdClienteFatturaGiroTre { get => idclientefatturagirotre; set { idclientefatturagirotre = value; OnPropertyChanged("IdClienteFatturaGiroTre"); }}
        public string GestioneFido { get => gestionefido; set { gestionefido = value; OnPropertyChanged("GestioneFido"); }}
        public decimal? ImportoFido { get => importofido; set { importofido = value; OnPropertyChanged("ImportoFido"); }}
        public int? IdListinoVendita { get => idlistinovendita; set { idlistinovendita = value; OnPropertyChanged("IdListinoVendita"); }}
        public decimal? ScontoFisso { get => scontofisso; set { scontofisso = value; OnPropertyChanged("ScontoFisso"); }}
        public int? IdTipoPorto { get => idtipoporto; set { idtipoporto = value; OnPropertyChanged("IdTipoPorto"); }}
        public int? IdTipoSpedizione { get => idtipospedizione; set { idtipospedizione = value; OnPropertyChanged("IdTipoSpedizione"); }}
        public bool? swCalcoloSpeseFattura { get => swcalcolospesefattura; set { swcalcolospesefattura = value; OnPropertyChanged("swCalcoloSpeseFattura"); }}
        public bool? swRaggruppamentoDDT { get => swraggruppamentoddt; set { swraggruppamentoddt = value; OnPropertyChanged("swRaggruppamentoDDT"); }}
        public bool? swRaggruppamentoOrdini { get => swraggruppamentoordini; set { swraggruppamentoordini = value; OnPropertyChanged("swRaggruppamentoOrdini"); }}
        public bool? swRaggruppamentoEffetti { get => swraggruppamentoeffetti; set { swraggruppamentoeffetti = value; OnPropertyChanged("swRaggruppamentoEffetti"); }}
        public bool? swRaggruppamentoDestinazioni { get => swraggruppamentodestinazioni; set { swraggruppamentodestinazioni = value; OnPropertyChanged("swRaggruppamentoDestinazioni"); }}
        public bool? swIndirizzoRibaResidenza { get => swindirizzoribaresidenza; set { swindirizzoribaresidenza = value; OnPropertyChanged("swIndirizzoRibaResidenza"); }}
        public byte? NumeroCopieFatture { get => numerocopiefatture; set { numerocopiefatture = value; OnPropertyChanged("NumeroCopieFatture"); }}
        public string AvvisoEmissioneDocumenti { get => avvisoemissionedocumenti; set { avvisoemissionedocumenti = value; OnPropertyChanged("AvvisoEmissioneDocumenti"); }}
        /// <summary>
        /// The fito, accise and htl property names start with a lower-case prefix, and the
        /// OnPropertyChanged literals keep that same casing.
        /// </summary>
        public int? fitoNumeroAutorizzazione { get => fitonumeroautorizzazione; set { fitonumeroautorizzazione = value; OnPropertyChanged("fitoNumeroAutorizzazione"); }}
        public DateTime? fitoDataAutorizzazione { get => fitodataautorizzazione; set { fitodataautorizzazione = value; OnPropertyChanged("fitoDataAutorizzazione"); }}
        public string fitoEnteAutorizzazione { get => fitoenteautorizzazione; set { fitoenteautorizzazione = value; OnPropertyChanged("fitoEnteAutorizzazione"); }}
        public string fitoDestinazione { get => fitodestinazione; set { fitodestinazione = value; OnPropertyChanged("fitoDestinazione"); }}
        public byte? fitoTipoAcquirente { get => fitotipoacquirente; set { fitotipoacquirente = value; OnPropertyChanged("fitoTipoAcquirente"); }}
        public string acciseStatoProvenienzaDestinazione { get => accisestatoprovenienzadestinazione; set { accisestatoprovenienzadestinazione = value; OnPropertyChanged("acciseStatoProvenienzaDestinazione"); }}
        public int? acciseTipoOperatore { get => accisetipooperatore; set { accisetipooperatore = value; OnPropertyChanged("acciseTipoOperatore"); }}
        public string acciseCodice { get => accisecodice; set { accisecodice = value; OnPropertyChanged("acciseCodice"); }}
        public int? htlTipoCliente { get => htltipocliente; set { htltipocliente = value; OnPropertyChanged("htlTipoCliente"); }}
        public int? htlTipoRapporto { get => htltiporapporto; set { htltiporapporto = value; OnPropertyChanged("htlTipoRapporto"); }}
        public bool? htlswDocumentoRF { get => htlswdocumentorf; set { htlswdocumentorf = value; OnPropertyChanged("htlswDocumentoRF"); }}
        public int? htlIdCtrHotel { get => htlidctrhotel; set { htlidctrhotel = value; OnPropertyChanged("htlIdCtrHotel"); }}
        public decimal? htlCommissione { get => htlcommissione; set { htlcommissione = value; OnPropertyChanged("htlCommissione"); }}
        public decimal? htlCommissioneQuotaFissa { get => htlcommissionequotafissa; set { htlcommissionequotafissa = value; OnPropertyChanged("htlCommissioneQuotaFissa"); }}
        public string htlCodiceIva { get => htlcodiceiva; set { htlcodiceiva = value; OnPropertyChanged("htlCodiceIva"); }}
        public string htlColoreTableau { get => htlcoloretableau; set { htlcoloretableau = value; OnPropertyChanged("htlColoreTableau"); }}
        public bool? htlswTassaSoggiorno { get => htlswtassasoggiorno; set { htlswtassasoggiorno = value; OnPropertyChanged("htlswTassaSoggiorno"); }}
        public int? htlCanale { get => htlcanale; set { htlcanale = value; OnPropertyChanged("htlCanale"); }}
        public int? htlMercato { get => htlmercato; set { htlmercato = value; OnPropertyChanged("htlMercato"); }}
        public int? htlGiorniAnticipoAcconto { get => htlgiornianticipoacconto; set { htlgiornianticipoacconto = value; OnPropertyChanged("htlGiorniAnticipoAcconto"); }}
        public bool? htlswArrotondaSconto { get => htlswarrotondasconto; set { htlswarrotondasconto = value; OnPropertyChanged("htlswArrotondaSconto"); }}
        public int? IdTipoCambio { get => idtipocambio; set { idtipocambio = value; OnPropertyChanged("IdTipoCambio"); }}

        /// <summary>
        /// The constructor assigns nothing and calls no setter, so construction makes no
        /// OnPropertyChanged call and every field keeps its default: null for strings and
        /// nullables, 0 for Id, IdAnagrafica and Codice.
        /// </summary>
        public Clifor()
        {

        }
    }
}
