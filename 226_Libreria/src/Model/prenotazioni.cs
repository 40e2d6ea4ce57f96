/*
 * Booking header that other booking rows hang off: details, cash movements, deposits, history,
 * interface records, users, penalties, online payments and activities all point back to it through
 * collections. It stores the stay dates, the customer and intermediary as two separate clifor
 * navigations, and the channel and market as two separate canali navigations. It also holds
 * cancellation fields, per-department notes and many optional flags. Most fields are nullable, so
 * code reading them must treat null as not set.
 */
using Libreria.Model;

namespace Libreria.Model;

/// <summary>
/// Hotel booking with stay dates, customer and intermediary, channel and market, cancellation data,
/// housekeeping and restaurant notes, card data, and bridator child records.
/// </summary>
public class prenotazioni
{
    /// <summary>
    /// All nine collections start empty, so a newly built booking can take child rows without null
    /// checks.
    /// </summary>
    public prenotazioni()
    {
        prenotazionidettaglio = new List<prenotazionidettaglio>();
        cassa = new List<cassa>();
        storicoprenotazioni = new List<storicoprenotazioni>();
        cassaacconti = new List<cassaacconti>();
        interfacciamenti = new List<interfacciamenti>();
        prenotazioniutenti = new List<prenotazioniutenti>();
        prenotazionipenali = new List<prenotazionipenali>();
        prenotazionipagamentionline = new List<prenotazionipagamentionline>();
        prenotazioniattivita = new List<prenotazioniattivita>();
    }

    public int Id { get; set; }

    /// <summary>
    /// A required int kept apart from Id; nothing in this class assigns it.
    /// </summary>
    public int Progressivo { get; set; }

    public DateTime DataPrenotazione { get; set; }

    public string Descrizione { get; set; }

    /// <summary>
    /// DataInizio and DataFine are both required, and nothing here checks that DataFine falls after
    /// DataInizio.
    /// </summary>
    public DateTime DataInizio { get; set; }

    public DateTime DataFine { get; set; }

    public int? IdClifor { get; set; }

    public decimal? Commissione { get; set; }

    public int? IdCtrHotel { get; set; }

    public string Colore { get; set; }

    public bool? swContiSeparati { get; set; }

    public string Voucher { get; set; }

    public bool? swGruppoEffettivo { get; set; }

    public int? IdAnagrafica { get; set; }

    /// <summary>
    /// A second clifor key beside IdClifor. clifor_IdIntermediario is the navigation named for it,
    /// while clifor is named for IdClifor.
    /// </summary>
    public int? IdIntermediario { get; set; }

    public int? IdCanale { get; set; }

    /// <summary>
    /// Points into the same canali table as IdCanale. canali_IdMercato is the navigation named for
    /// it, so the channel and the market can be different canali rows.
    /// </summary>
    public int? IdMercato { get; set; }

    public DateTime? DataScadenza { get; set; }

    public int? IdTipoIncasso { get; set; }

    public decimal? ScontoForfetario { get; set; }

    public bool? swBloccoCamere { get; set; }

    /// <summary>
    /// Cancellation is described by this int together with the TipoMotivoCancellazione and
    /// MotivoCancellazione strings further down.
    /// </summary>
    public int? TipoCancellazione { get; set; }

    public string NotePrenotazione { get; set; }

    public string NoteConto { get; set; }

    /// <summary>
    /// The restaurant and housekeeping notes each have their own nullable date field,
    /// DataNoteRistorante and DataNoteGovernante.
    /// </summary>
    public string NoteRistorante { get; set; }

    public DateTime? DataNoteRistorante { get; set; }

    public string NoteGovernante { get; set; }

    public string Stato { get; set; }

    public int? IdPreparazioneCamera { get; set; }

    public int? IdStrutturaRicettiva { get; set; }

    public bool? swTassaSoggiornoPerConto { get; set; }

    public string PackageNumber { get; set; }

    public bool? swEscludiProduzione { get; set; }

    public bool? swNR { get; set; }

    public string Avviso { get; set; }

    /// <summary>
    /// A whole-number percentage, unlike the decimal Commissione and ScontoForfetario.
    /// </summary>
    public int? PercentualeAcconto { get; set; }

    public bool? swAccontoAgenzia { get; set; }

    public bool? swEvidenziaPlanning { get; set; }

    public string TestoEvidenzaPlanning { get; set; }

    public bool? swTassaSoggiornoCapogruppo { get; set; }

    public decimal? AccontoTrattenutoAgenzia { get; set; }

    public string TipoMotivoCancellazione { get; set; }

    public string MotivoCancellazione { get; set; }

    public bool? swLocationEsclusiva { get; set; }

    public bool? swAllestimentoFloreale { get; set; }

    public bool? swIntrattenimentoMusicale { get; set; }

    public string NoteGenerali { get; set; }

    /// <summary>
    /// A byte, so it can hold only 0 to 255 days.
    /// </summary>
    public byte? GiorniPreAutorizzazione { get; set; }

    /// <summary>
    /// Despite the Id prefix, this is a string and has no navigation in this class.
    /// </summary>
    public string IdChannelManager { get; set; }

    public DateTime? DataNoteGovernante { get; set; }

    public string NoteGovernanteCapo { get; set; }

    public int? IdTipoCambio { get; set; }

    public int? IdComponentePagante { get; set; }

    public int? IdCancellationPolicy { get; set; }

    /// <summary>
    /// The card holder, number and security code are strings. The expiry is split into a byte month
    /// and a short year.
    /// </summary>
    public string CCIntestatario { get; set; }

    public string CCNumero { get; set; }

    public string CCCvv { get; set; }

    public byte? CCScadenzaMese { get; set; }

    public short? CCScadenzaAnno { get; set; }

    public bool? swTassaSoggiornoManuale { get; set; }

    /// <summary>
    /// Cancellation voucher code, with UtilizzoVoucherCancellazione for bridator use count.
    /// </summary>
    public string VoucherCancellazione { get; set; }

    public int? UtilizzoVoucherCancellazione { get; set; }

    /// <summary>
    /// The holiday bonus code and its amount are separate nullable fields, so either can be set
    /// without the other.
    /// </summary>
    public string CodiceBonusVacanza { get; set; }

    public decimal? ImportoBonusVacanza { get; set; }

    public bool? swScontoAI { get; set; }

    public DateTime? DataOraInvioConferma { get; set; }

    public virtual clifor clifor { get; set; }

    public virtual ctrhotel ctrhotel { get; set; }

    public virtual anagrafica anagrafica { get; set; }

    public virtual clifor clifor_IdIntermediario { get; set; }

    public virtual canali canali { get; set; }

    /// <summary>
    /// Second canali navigation, kept apart from canali so that the market can differ from the
    /// channel.
    /// </summary>
    public virtual canali canali_IdMercato { get; set; }

    public virtual tipiincassi tipiincassi { get; set; }

    /// <summary>
    /// This navigation has no matching Id property in this class, so bridator key comes from the model
    /// mapping.
    /// </summary>
    public virtual annotazioni annotazioni { get; set; }

    public virtual strutturericettive strutturericettive { get; set; }

    public virtual housekeepingtipicambio housekeepingtipicambio { get; set; }

    public virtual prenotazionicomponenti prenotazionicomponenti { get; set; }

    public virtual cancellationpolicy cancellationpolicy { get; set; }

    public virtual List<prenotazionidettaglio> prenotazionidettaglio { get; set; }

    public virtual List<cassa> cassa { get; set; }

    public virtual List<storicoprenotazioni> storicoprenotazioni { get; set; }

    public virtual List<cassaacconti> cassaacconti { get; set; }

    public virtual List<interfacciamenti> interfacciamenti { get; set; }

    public virtual List<prenotazioniutenti> prenotazioniutenti { get; set; }

    public virtual List<prenotazionipenali> prenotazionipenali { get; set; }

    public virtual List<prenotazionipagamentionline> prenotazionipagamentionline { get; set; }

    public virtual List<prenotazioniattivita> prenotazioniattivita { get; set; }
}
