/*
 * Holds one clifor row keyed by Id and tied to an anagrafica record through the required
 * IdAnagrafica, with a large set of optional settings stored as nullable scalars. Most id and code
 * columns have a single-valued navigation. Where a target type appears more than once, most of
 * those navigations carry a scalar column's name as a suffix: codiciiva_EsenzioneIva,
 * codiciiva_htlCodiceIva and codiciiva_CodiceIvaFE all point to codiciiva. The rest of the class
 * is lists of rows that refer to this one, including three lists of clifor itself. The constructor
 * starts every one of those lists empty.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella clifor
    /// </summary>
    public class clifor
    {
        public int Id { get; set; }
        /// <summary>
        /// This is a required int, so a new instance holds 0 until it is set.
        /// anagrafica_IdRappresentanteFiscale and anagrafica_FitoIdSoggettoAutorizzato reach the
        /// same anagrafica type through optional columns.
        /// </summary>
        public int IdAnagrafica { get; set; }
        public string CondizionePagamento { get; set; }
        /// <summary>
        /// Zona is the only string here written with a nullable annotation. String? and string? are
        /// the same type.
        /// </summary>
        public String? Zona { get; set; }
        public short? IdSettoreAttivita { get; set; }
        /// <summary>
        /// EsenzioneIva, htlCodiceIva and CodiceIvaFE are strings, matching the string Codice of
        /// codiciiva, and each has its own codiciiva_ navigation.
        /// </summary>
        public string EsenzioneIva { get; set; }
        /// <summary>
        /// The cost and revenue columns both point at schedecontabili, so each navigation carries
        /// its column name as a suffix to keep the two apart.
        /// </summary>
        public int? IdSottocontoCosto { get; set; }
        public int? IdSottocontoRicavo { get; set; }
        /// <summary>
        /// Both columns hold ids of other clifor rows, so the type refers to itself. Each has a
        /// single clifor_ navigation and a clifor_ list whose name ends in an extra s.
        /// IdCliforAccorpaStames follows the same pattern.
        /// </summary>
        public int? IdClienteContabilizzazioneFatture { get; set; }
        public int? IdClienteFatturaGiroTre { get; set; }
        public int? IdListinoVendita { get; set; }
        public int? IdTipoPorto { get; set; }
        public int? IdTipoSpedizione { get; set; }
        /// <summary>
        /// The htl-prefixed columns form one group. htlIdCtrHotel sits beside the ctrhotel
        /// navigation, and ctrhotel in turn keeps a List&lt;clifor&gt;.
        /// </summary>
        public int? htlIdCtrHotel { get; set; }
        public string htlCodiceIva { get; set; }
        /// <summary>
        /// htlCanale and htlMercato both lead to the canali type, through the canali and
        /// canali_htlMercato navigations.
        /// </summary>
        public int? htlCanale { get; set; }
        public int? IdVettore { get; set; }
        public int? htlMercato { get; set; }
        public int? IdCliforAccorpaStames { get; set; }
        public int? IdRappresentanteFiscale { get; set; }
        /// <summary>
        /// IdTipoCambio sits beside a navigation typed housekeepingtipicambio rather than one named
        /// after the column.
        /// </summary>
        public int? IdTipoCambio { get; set; }
        public int? htlIdTipiIncassi { get; set; }
        public int? FitoIdSoggettoAutorizzato { get; set; }
        /// <summary>
        /// The four FE causale columns each have a causalicontabili_ navigation named after them.
        /// The purchase and sale credit-note variants are the ones ending in NcFE.
        /// </summary>
        public int? IdCausaleAcquistoFE { get; set; }
        public int? IdCausaleVenditaFE { get; set; }
        public string CodiceIvaFE { get; set; }
        public int? IdCausaleAcquistoNcFE { get; set; }
        public int? IdCausaleVenditaNcFE { get; set; }
        public int? IdCancellationPolicy { get; set; }
        /// <summary>
        /// These amounts are nullable, so null and 0 are different states. Arithmetic on decimal?
        /// gives null when either side is null: 100 - null is null, not 100.
        /// </summary>
        public decimal? TotaleInsoluti { get; set; }
        public decimal? ImportoFido { get; set; }
        public decimal? ScontoFisso { get; set; }
        public decimal? htlCommissione { get; set; }
        public decimal? htlCommissioneQuotaFissa { get; set; }
        public decimal? ImportoEsenzioneIVA { get; set; }
        public int? htlTipoCliente { get; set; }
        public int? IdChannelManager { get; set; }
        public string CodiceChannelManager { get; set; }
        /// <summary>
        /// Codice is a non-nullable int, so a newly constructed clifor holds 0 here until it is
        /// assigned.
        /// </summary>
        public int Codice { get; set; }
        /// <summary>
        /// Iban and Bic are plain strings, and nothing in this class checks their length or format.
        /// </summary>
        public string Iban { get; set; }
        /// <summary>
        /// The sw flags are bool? and have three states. A test written as == true treats null as
        /// off, while != false treats it as on.
        /// </summary>
        public bool? swRaggruppamentoEffetti { get; set; }
        public bool? swIndirizzoRibaResidenza { get; set; }
        /// <summary>
        /// The fito fields group an authorisation number, its date, its issuer and its expiry. The
        /// authorised party itself is reached through FitoIdSoggettoAutorizzato and
        /// anagrafica_FitoIdSoggettoAutorizzato.
        /// </summary>
        public int? fitoNumeroAutorizzazione { get; set; }
        public DateTime? fitoDataAutorizzazione { get; set; }
        public string fitoEnteAutorizzazione { get; set; }
        public DateTime? FitoDataScadenzaAutorizzazione { get; set; }
        public string GestioneFido { get; set; }
        public int? htlTipoRapporto { get; set; }
        public bool? swRichiestaInformazioniPA { get; set; }
        public bool? sianswInviato { get; set; }
        public string TipoBlackList { get; set; }
        public bool? htlswDocumentoRF { get; set; }
        public bool? htlswArrotondaSconto { get; set; }
        public bool? swSplitPayment { get; set; }
        public bool? swFattureVenditaRA { get; set; }
        public string htlColoreTableau { get; set; }
        /// <summary>
        /// The two closing-day columns are plain int? values, and no range is enforced here.
        /// </summary>
        public int? GiornoSettimanaChiusura { get; set; }
        public int? GiornoSettimanaChiusura02 { get; set; }
        public bool? swInvioDocumentiPdf { get; set; }
        /// <summary>
        /// TipologiaRid, MandatoRid and SottoscrizioneMandatoRid together describe one mandate: two
        /// strings and its signing date.
        /// </summary>
        public string TipologiaRid { get; set; }
        public string MandatoRid { get; set; }
        public DateTime? SottoscrizioneMandatoRid { get; set; }
        public string Bic { get; set; }
        public DateTime? DataEsenzioneIva { get; set; }
        /// <summary>
        /// As a byte?, this holds 0 to 255 or null. Casting an int of 256 in an unchecked context
        /// stores 0.
        /// </summary>
        public byte? NumeroCopieFatture { get; set; }
        public string AvvisoEmissioneDocumenti { get; set; }
        /// <summary>
        /// The accise fields mix an int? operator type with two free strings.
        /// </summary>
        public int? acciseTipoOperatore { get; set; }
        public string acciseStatoProvenienzaDestinazione { get; set; }
        public string acciseCodice { get; set; }
        public int? sianCodice { get; set; }
        public bool? htlswInvoiceJet2 { get; set; }
        public string htlTipoInvoiceJet2 { get; set; }
        /// <summary>
        /// These flags sit beside the ten spesometro lists further down, but nothing in this class
        /// links a flag to a list.
        /// </summary>
        public bool? swSpesometro { get; set; }
        public bool? swSchedaRiepilogativa { get; set; }
        public bool? swInvioDatiFatture { get; set; }
        public virtual List<cassa>? cassa { get; set; }
        public virtual List<agenticlifor>? agenticlifor { get; set; }
        public virtual List<movimentimagazzino>? movimentimagazzino { get; set; }
        public virtual List<spesometronr>? spesometronr { get; set; }
        public virtual anagrafica anagrafica { get; set; }
        public virtual tipipagamenti tipipagamenti { get; set; }
        public virtual zone zone { get; set; }
        public virtual settoriattivita settoriattivita { get; set; }
        public virtual codiciiva codiciiva_EsenzioneIva { get; set; }
        public virtual schedecontabili schedecontabili_IdSottocontoCosto { get; set; }
        public virtual schedecontabili schedecontabili_IdSottocontoRicavo { get; set; }
        public virtual clifor clifor_IdClienteContabilizzazioneFatture { get; set; }
        public virtual List<clifor>? clifor_IdClienteContabilizzazioneFattures { get; set; }
        public virtual clifor clifor_IdClienteFatturaGiroTre { get; set; }
        public virtual List<clifor>? clifor_IdClienteFatturaGiroTres { get; set; }
        public virtual listinovendita listinovendita { get; set; }
        public virtual portospedizioni portospedizioni_IdTipoPorto { get; set; }
        public virtual portospedizioni portospedizioni_IdTipoSpedizione { get; set; }
        public virtual ctrhotel ctrhotel { get; set; }
        public virtual codiciiva codiciiva_htlCodiceIva { get; set; }
        public virtual canali canali { get; set; }
        public virtual vettori vettori { get; set; }
        public virtual canali canali_htlMercato { get; set; }
        public virtual clifor clifor_IdCliforAccorpaStames { get; set; }
        public virtual List<clifor>? clifor_IdCliforAccorpaStamess { get; set; }
        public virtual anagrafica anagrafica_IdRappresentanteFiscale { get; set; }
        public virtual housekeepingtipicambio housekeepingtipicambio { get; set; }
        public virtual tipiincassi tipiincassi { get; set; }
        public virtual anagrafica anagrafica_FitoIdSoggettoAutorizzato { get; set; }
        public virtual causalicontabili causalicontabili_IdCausaleAcquistoFE { get; set; }
        public virtual causalicontabili causalicontabili_IdCausaleVenditaFE { get; set; }
        public virtual codiciiva codiciiva_CodiceIvaFE { get; set; }
        public virtual causalicontabili causalicontabili_IdCausaleAcquistoNcFE { get; set; }
        public virtual causalicontabili causalicontabili_IdCausaleVenditaNcFE { get; set; }
        public virtual cancellationpolicy cancellationpolicy { get; set; }
        /// <summary>
        /// This list of anagrafica rows is separate from the single anagrafica navigation, and its
        /// suffix names a column on the anagrafica side.
        /// </summary>
        public virtual List<anagrafica>? anagrafica_IdAgenziaHotel { get; set; }
        public virtual List<produttori>? produttori { get; set; }
        public virtual List<clientiinterno>? clientiinterno { get; set; }
        public virtual List<articoli>? articoli { get; set; }
        /// <summary>
        /// The two articoli lists are kept apart by the column suffix. The same holds for the
        /// prenotazioni and prenotazioni_IdIntermediario lists.
        /// </summary>
        public virtual List<articoli>? articoli_IdFornitoreArt74 { get; set; }
        public virtual List<agenti>? agenti { get; set; }
        public virtual List<clifordestinazioni>? clifordestinazioni { get; set; }
        public virtual List<agentiprovvigioni>? agentiprovvigioni { get; set; }
        public virtual List<articoliclifor>? articoliclifor { get; set; }
        public virtual List<prezzinetti>? prezzinetti { get; set; }
        public virtual List<scontimagazzino>? scontimagazzino { get; set; }
        public virtual List<promozioniarticoli>? promozioniarticoli { get; set; }
        public virtual List<documentimagazzino>? documentimagazzino { get; set; }
        public virtual List<prenotazioni>? prenotazioni { get; set; }
        public virtual List<prenotazioni>? prenotazioni_IdIntermediario { get; set; }
        public virtual List<prenotazioniaddebiti>? prenotazioniaddebiti { get; set; }
        public virtual List<addebiti>? addebiti { get; set; }
        public virtual List<partite>? partite { get; set; }
        public virtual List<primanotaconti>? primanotaconti { get; set; }
        public virtual List<certificazioni>? certificazioni { get; set; }
        public virtual List<effetti>? effetti { get; set; }
        public virtual List<cespitimovimenti>? cespitimovimenti { get; set; }
        /// <summary>
        /// The spesometro lists are one list per type from spesometrofa to spesometrotu, alongside
        /// spesometronr declared earlier.
        /// </summary>
        public virtual List<spesometrofa>? spesometrofa { get; set; }
        public virtual List<spesometrosa>? spesometrosa { get; set; }
        public virtual List<spesometrobl>? spesometrobl { get; set; }
        public virtual List<spesometrofe>? spesometrofe { get; set; }
        public virtual List<spesometrofr>? spesometrofr { get; set; }
        public virtual List<spesometrone>? spesometrone { get; set; }
        public virtual List<spesometrodf>? spesometrodf { get; set; }
        public virtual List<spesometrofn>? spesometrofn { get; set; }
        public virtual List<spesometrose>? spesometrose { get; set; }
        public virtual List<spesometrotu>? spesometrotu { get; set; }
        public virtual List<movimentiapp>? movimentiapp { get; set; }
        public virtual List<condominimovimenti>? condominimovimenti { get; set; }
        public virtual List<articolimanutenzioni>? articolimanutenzioni { get; set; }

        /// <summary>
        /// Starting every collection empty means a new clifor can take child rows with Add, with no
        /// null checks first.
        /// </summary>
        public clifor()
        {
            this.cassa = new List<cassa>();
            this.agenticlifor = new List<agenticlifor>();
            this.movimentimagazzino = new List<movimentimagazzino>();
            this.spesometronr = new List<spesometronr>();
            this.clifor_IdClienteContabilizzazioneFattures = new List<clifor>();
            this.clifor_IdClienteFatturaGiroTres = new List<clifor>();
            this.clifor_IdCliforAccorpaStamess = new List<clifor>();
            this.anagrafica_IdAgenziaHotel = new List<anagrafica>();
            this.produttori = new List<produttori>();
            this.clientiinterno = new List<clientiinterno>();
            this.articoli = new List<articoli>();
            this.articoli_IdFornitoreArt74 = new List<articoli>();
            this.agenti = new List<agenti>();
            this.clifordestinazioni = new List<clifordestinazioni>();
            this.agentiprovvigioni = new List<agentiprovvigioni>();
            this.articoliclifor = new List<articoliclifor>();
            this.prezzinetti = new List<prezzinetti>();
            this.scontimagazzino = new List<scontimagazzino>();
            this.promozioniarticoli = new List<promozioniarticoli>();
            this.documentimagazzino = new List<documentimagazzino>();
            this.prenotazioni = new List<prenotazioni>();
            this.prenotazioni_IdIntermediario = new List<prenotazioni>();
            this.prenotazioniaddebiti = new List<prenotazioniaddebiti>();
            this.addebiti = new List<addebiti>();
            this.partite = new List<partite>();
            this.primanotaconti = new List<primanotaconti>();
            this.certificazioni = new List<certificazioni>();
            this.effetti = new List<effetti>();
            this.cespitimovimenti = new List<cespitimovimenti>();
            this.spesometrofa = new List<spesometrofa>();
            this.spesometrosa = new List<spesometrosa>();
            this.spesometrobl = new List<spesometrobl>();
            this.spesometrofe = new List<spesometrofe>();
            this.spesometrofr = new List<spesometrofr>();
            this.spesometrone = new List<spesometrone>();
            this.spesometrodf = new List<spesometrodf>();
            this.spesometrofn = new List<spesometrofn>();
            this.spesometrose = new List<spesometrose>();
            this.spesometrotu = new List<spesometrotu>();
            this.movimentiapp = new List<movimentiapp>();
            this.condominimovimenti = new List<condominimovimenti>();
            this.articolimanutenzioni = new List<articolimanutenzioni>();
        }
    }
}
