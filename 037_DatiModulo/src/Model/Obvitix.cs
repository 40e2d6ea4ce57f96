/*
 * Holds one record of settings as bindable properties covering planning display, booking and
 * tableau colours, bill layout and numbering, event charges and several login or key strings. Each
 * value lives in a private field declared on the same line as its property. The getter returns the
 * field, and the setter writes it and then, for nearly all properties, calls the inherited
 * OnPropertyChanged. No setter validates, clamps or compares against the previous value, so
 * assigning an equal value still notifies, and the LunghezzaMax attributes are left for Libreria
 * code to read. Most properties are nullable, so null stands for a setting with no value.
 */
using System;
using Libreria;
using Libreria.GestioneTabelle;

namespace DatiModulo.Model
{
    /// <summary>
    /// Single settings record for the hotel. Each setter stores the value and then raises
    /// OnPropertyChanged with the property's own name, so a renamed property must also have bridator
    /// string argument renamed or bindings stop updating.
    /// </summary>
    public class Obvitix : Libreria.ZENRELORModel
    {

        /// <summary>
        /// Id is a non-nullable int, so a fresh instance reports 0 until a value is assigned;
        /// unlike most properties below, it has no null state for "not set".
        /// </summary>
        int id; public int Id { get => id; set { id = value; OnPropertyChanged("Id"); } }
        /// <summary>
        /// DataLavoro is the only DateTime here and is not nullable, so an instance that was never
        /// assigned reads as DateTime.MinValue, which a caller treating it as a real date must
        /// allow for.
        /// </summary>
        DateTime datalavoro; public DateTime DataLavoro { get => datalavoro; set { datalavoro = value; OnPropertyChanged("DataLavoro"); } }
        /// <summary>
        /// The colour settings are typed as Tabelle objects from Libreria.GestioneTabelle yet carry
        /// LunghezzaMax(20). The setter stores the reference as given, so replacing the whole
        /// object raises notification, while a change made inside the same object never passes
        /// through this setter.
        /// </summary>
        Tabelle colorebookingoccupata; [LunghezzaMax(20)] public Tabelle ColoreBookingOccupata { get => colorebookingoccupata; set { colorebookingoccupata = value; OnPropertyChanged("ColoreBookingOccupata"); } }
        Tabelle colorebookingprenotata; [LunghezzaMax(20)] public Tabelle ColoreBookingPrenotata { get => colorebookingprenotata; set { colorebookingprenotata = value; OnPropertyChanged("ColoreBookingPrenotata"); } }
        Tabelle colorebookingpartita; [LunghezzaMax(20)] public Tabelle ColoreBookingPartita { get => colorebookingpartita; set { colorebookingpartita = value; OnPropertyChanged("ColoreBookingPartita"); } }
        /// <summary>
        /// Seven tableau colours follow as independent fields, each with its own notification
        /// string, so adding one means adding a field, a property and a matching name.
        /// </summary>
        Tabelle coloretableauoccupata; [LunghezzaMax(20)] public Tabelle ColoreTableauOccupata { get => coloretableauoccupata; set { coloretableauoccupata = value; OnPropertyChanged("ColoreTableauOccupata"); } }
        Tabelle coloretableaulibera; [LunghezzaMax(20)] public Tabelle ColoreTableauLibera { get => coloretableaulibera; set { coloretableaulibera = value; OnPropertyChanged("ColoreTableauLibera"); } }
        Tabelle coloretableauarrivo; [LunghezzaMax(20)] public Tabelle ColoreTableauArrivo { get => coloretableauarrivo; set { coloretableauarrivo = value; OnPropertyChanged("ColoreTableauArrivo"); } }
        Tabelle coloretableaupartenza; [LunghezzaMax(20)] public Tabelle ColoreTableauPartenza { get => coloretableaupartenza; set { coloretableaupartenza = value; OnPropertyChanged("ColoreTableauPartenza"); } }
        Tabelle coloretableaupartenzaarrivo; [LunghezzaMax(20)] public Tabelle ColoreTableauPartenzaArrivo { get => coloretableaupartenzaarrivo; set { coloretableaupartenzaarrivo = value; OnPropertyChanged("ColoreTableauPartenzaArrivo"); } }
        Tabelle coloretableauchiusa; [LunghezzaMax(20)] public Tabelle ColoreTableauChiusa { get => coloretableauchiusa; set { coloretableauchiusa = value; OnPropertyChanged("ColoreTableauChiusa"); } }
        /// <summary>
        /// Id-style properties such as IdCtrHotel hold plain nullable integer keys; nothing in this
        /// class loads or checks the record they refer to, so an id with no matching row is kept as
        /// is.
        /// </summary>
        int? idctrhotel; public int? IdCtrHotel { get => idctrhotel; set { idctrhotel = value; OnPropertyChanged("IdCtrHotel"); } }
        int? idarrangiamentodefault; public int? IdArrangiamentoDefault { get => idarrangiamentodefault; set { idarrangiamentodefault = value; OnPropertyChanged("IdArrangiamentoDefault"); } }
        string tipoimpegnobooking; public string TipoImpegnoBooking { get => tipoimpegnobooking; set { tipoimpegnobooking = value; OnPropertyChanged("TipoImpegnoBooking"); } }
        /// <summary>
        /// The Conto layout numbers are int? with no range enforced, so negative margins or a zero
        /// row count pass through the setter unchanged.
        /// </summary>
        int? contonumerorighe; public int? ContoNumeroRighe { get => contonumerorighe; set { contonumerorighe = value; OnPropertyChanged("ContoNumeroRighe"); } }
        int? contomarginesuperiore; public int? ContoMargineSuperiore { get => contomarginesuperiore; set { contomarginesuperiore = value; OnPropertyChanged("ContoMargineSuperiore"); } }
        int? contomarginesinistro; public int? ContoMargineSinistro { get => contomarginesinistro; set { contomarginesinistro = value; OnPropertyChanged("ContoMargineSinistro"); } }
        int? contomarginedestro; public int? ContoMargineDestro { get => contomarginedestro; set { contomarginedestro = value; OnPropertyChanged("ContoMargineDestro"); } }
        /// <summary>
        /// LunghezzaMax(1) declares a one-character limit, but the setter stores any string,
        /// including null or a longer value, leaving the cap to whatever reads the attribute.
        /// </summary>
        string contotiporaggruppamento; [LunghezzaMax(1)] public string ContoTipoRaggruppamento { get => contotiporaggruppamento; set { contotiporaggruppamento = value; OnPropertyChanged("ContoTipoRaggruppamento"); } }
        /// <summary>
        /// Properties prefixed sw are bool?, giving three states; code reading them has to choose a
        /// meaning for null, for example GetValueOrDefault(), which maps null to false.
        /// </summary>
        bool? swcontoproforma; public bool? swContoProForma { get => swcontoproforma; set { swcontoproforma = value; OnPropertyChanged("swContoProForma"); } }
        bool? swcontostampaincassi; public bool? swContoStampaIncassi { get => swcontostampaincassi; set { swcontostampaincassi = value; OnPropertyChanged("swContoStampaIncassi"); } }
        bool? swcontocopiainterna; public bool? swContoCopiaInterna { get => swcontocopiainterna; set { swcontocopiainterna = value; OnPropertyChanged("swContoCopiaInterna"); } }
        int? idcanale; public int? IdCanale { get => idcanale; set { idcanale = value; OnPropertyChanged("IdCanale"); } }
        /// <summary>
        /// The two DurataCambioLenzuola values are independent int? fields; nothing here keeps
        /// DurataMinimaCambioLenzuola at or below DurataCambioLenzuola.
        /// </summary>
        int? duratacambiolenzuola; public int? DurataCambioLenzuola { get => duratacambiolenzuola; set { duratacambiolenzuola = value; OnPropertyChanged("DurataCambioLenzuola"); } }
        int? durataminimacambiolenzuola; public int? DurataMinimaCambioLenzuola { get => durataminimacambiolenzuola; set { durataminimacambiolenzuola = value; OnPropertyChanged("DurataMinimaCambioLenzuola"); } }
        /// <summary>
        /// These three sw switches are separate nullable fields, so each can be null on its own and
        /// none of them depends on another.
        /// </summary>
        bool? swbuildingautomation; public bool? swBuildingAutomation { get => swbuildingautomation; set { swbuildingautomation = value; OnPropertyChanged("swBuildingAutomation"); } }
        bool? swcentralinoattivo; public bool? swCentralinoAttivo { get => swcentralinoattivo; set { swcentralinoattivo = value; OnPropertyChanged("swCentralinoAttivo"); } }
        bool? swpaytv; public bool? swPayTV { get => swpaytv; set { swpaytv = value; OnPropertyChanged("swPayTV"); } }
        int? tipovisualizzazioneplanning; public int? TipoVisualizzazionePlanning { get => tipovisualizzazioneplanning; set { tipovisualizzazioneplanning = value; OnPropertyChanged("TipoVisualizzazionePlanning"); } }
        bool? swevidenziafestiviplanning; public bool? swEvidenziaFestiviPlanning { get => swevidenziafestiviplanning; set { swevidenziafestiviplanning = value; OnPropertyChanged("swEvidenziaFestiviPlanning"); } }
        /// <summary>
        /// short? bounds the font size to -32768..32767; a wider int needs an explicit cast, and in
        /// an unchecked context 40000 becomes -25536.
        /// </summary>
        short? dimensionefontplanning; public short? DimensioneFontPlanning { get => dimensionefontplanning; set { dimensionefontplanning = value; OnPropertyChanged("DimensioneFontPlanning"); } }
        bool? swfiltroassegnazione; public bool? swFiltroAssegnazione { get => swfiltroassegnazione; set { swfiltroassegnazione = value; OnPropertyChanged("swFiltroAssegnazione"); } }
        bool? swvisualizzazioneprenotatiplanning; public bool? swVisualizzazionePrenotatiPlanning { get => swvisualizzazioneprenotatiplanning; set { swvisualizzazioneprenotatiplanning = value; } }
        /// <summary>
        /// Declares a ten-character limit that, as with the other LunghezzaMax properties here,
        /// only the attribute expresses; the setter stores the full string.
        /// </summary>
        string codiceivaservizialberghieri; [LunghezzaMax(10)] public string CodiceIvaServiziAlberghieri { get => codiceivaservizialberghieri; set { codiceivaservizialberghieri = value; OnPropertyChanged("CodiceIvaServiziAlberghieri"); } }
        bool? swprecontoorizzontale; public bool? swPrecontoOrizzontale { get => swprecontoorizzontale; set { swprecontoorizzontale = value; OnPropertyChanged("swPrecontoOrizzontale"); } }
        /// <summary>
        /// The four DescrizioneQuota and four IdRepartoQuota properties share the suffixes 1 to 4
        /// and are held as separate fields, so code that wants them as description and reparto
        /// pairs must match them by that number itself.
        /// </summary>
        string descrizionequota1; public string DescrizioneQuota1 { get => descrizionequota1; set { descrizionequota1 = value; OnPropertyChanged("DescrizioneQuota1"); } }
        string descrizionequota2; public string DescrizioneQuota2 { get => descrizionequota2; set { descrizionequota2 = value; OnPropertyChanged("DescrizioneQuota2"); } }
        string descrizionequota3; public string DescrizioneQuota3 { get => descrizionequota3; set { descrizionequota3 = value; OnPropertyChanged("DescrizioneQuota3"); } }
        string descrizionequota4; public string DescrizioneQuota4 { get => descrizionequota4; set { descrizionequota4 = value; OnPropertyChanged("DescrizioneQuota4"); } }
        int? idrepartoquota1; public int? IdRepartoQuota1 { get => idrepartoquota1; set { idrepartoquota1 = value; OnPropertyChanged("IdRepartoQuota1"); } }
        int? idrepartoquota2; public int? IdRepartoQuota2 { get => idrepartoquota2; set { idrepartoquota2 = value; OnPropertyChanged("IdRepartoQuota2"); } }
        int? idrepartoquota3; public int? IdRepartoQuota3 { get => idrepartoquota3; set { idrepartoquota3 = value; OnPropertyChanged("IdRepartoQuota3"); } }
        int? idrepartoquota4; public int? IdRepartoQuota4 { get => idrepartoquota4; set { idrepartoquota4 = value; OnPropertyChanged("IdRepartoQuota4"); } }
        bool? swvassoioricevute; public bool? swVassoioRicevute { get => swvassoioricevute; set { swvassoioricevute = value; OnPropertyChanged("swVassoioRicevute"); } }
        /// <summary>
        /// byte? keeps the copy count within 0..255 and cannot hold negatives; assigning 256 from
        /// an int needs an explicit cast, which in an unchecked context yields 0.
        /// </summary>
        byte? numerocopiebuono; public byte? NumeroCopieBuono { get => numerocopiebuono; set { numerocopiebuono = value; OnPropertyChanged("NumeroCopieBuono"); } }
        bool? swautomatismocameredarifare; public bool? swAutomatismoCamereDaRifare { get => swautomatismocameredarifare; set { swautomatismocameredarifare = value; OnPropertyChanged("swAutomatismoCamereDaRifare"); } }
        /// <summary>
        /// NumeroGiorniPlanning and the other day counts in this class are stored as given; a null
        /// or zero count is not replaced with a default here.
        /// </summary>
        int? numerogiorniplanning; public int? NumeroGiorniPlanning { get => numerogiorniplanning; set { numerogiorniplanning = value; OnPropertyChanged("NumeroGiorniPlanning"); } }
        bool? swvisualizzaplanning; public bool? swVisualizzaPlanning { get => swvisualizzaplanning; set { swvisualizzaplanning = value; OnPropertyChanged("swVisualizzaPlanning"); } }
        int? giorniprecedentiassegnazione; public int? GiorniPrecedentiAssegnazione { get => giorniprecedentiassegnazione; set { giorniprecedentiassegnazione = value; OnPropertyChanged("GiorniPrecedentiAssegnazione"); } }
        int? idcanaleportali; public int? IdCanalePortali { get => idcanaleportali; set { idcanaleportali = value; OnPropertyChanged("IdCanalePortali"); } }
        int? idcanalebookingengine; public int? IdCanaleBookingEngine { get => idcanalebookingengine; set { idcanalebookingengine = value; OnPropertyChanged("IdCanaleBookingEngine"); } }
        /// <summary>
        /// A flag holding null is neither true nor false here, so a check written as == true treats
        /// null like false, while != false treats it like true.
        /// </summary>
        bool? swdisabilitarefreshplanning; public bool? swDisabilitaRefreshPlanning { get => swdisabilitarefreshplanning; set { swdisabilitarefreshplanning = value; OnPropertyChanged("swDisabilitaRefreshPlanning"); } }
        bool? swnumerofiscale; public bool? swNumeroFiscale { get => swnumerofiscale; set { swnumerofiscale = value; OnPropertyChanged("swNumeroFiscale"); } }
        int? larghezzacolonnaplanning; public int? LarghezzaColonnaPlanning { get => larghezzacolonnaplanning; set { larghezzacolonnaplanning = value; OnPropertyChanged("LarghezzaColonnaPlanning"); } }
        int? numerogiornidisponibilita; public int? NumeroGiorniDisponibilita { get => numerogiornidisponibilita; set { numerogiornidisponibilita = value; OnPropertyChanged("NumeroGiorniDisponibilita"); } }
        /// <summary>
        /// The two Sezionale values are byte?, so each fits 0..255 or null; ContoSezionaleMax
        /// further down is int?, so copying between them needs a cast.
        /// </summary>
        byte? sezionalesplitpayment; public byte? SezionaleSplitPayment { get => sezionalesplitpayment; set { sezionalesplitpayment = value; OnPropertyChanged("SezionaleSplitPayment"); } }
        byte? tiporapportopiani; public byte? TipoRapportoPiani { get => tiporapportopiani; set { tiporapportopiani = value; OnPropertyChanged("TipoRapportoPiani"); } }
        int? contospostamentocorpo; public int? ContoSpostamentoCorpo { get => contospostamentocorpo; set { contospostamentocorpo = value; OnPropertyChanged("ContoSpostamentoCorpo"); } }
        int? contospostamentopiede; public int? ContoSpostamentoPiede { get => contospostamentopiede; set { contospostamentopiede = value; OnPropertyChanged("ContoSpostamentoPiede"); } }
        bool? swfincaturaconto; public bool? swFincaturaConto { get => swfincaturaconto; set { swfincaturaconto = value; OnPropertyChanged("swFincaturaConto"); } }
        int? idrepartofrigobar; public int? IdRepartoFrigobar { get => idrepartofrigobar; set { idrepartofrigobar = value; OnPropertyChanged("IdRepartoFrigobar"); } }
        /// <summary>
        /// ContoSezionaleMax is wider than the byte sezionale fields; for instance 300 fits here
        /// but becomes 44 when cast unchecked into a byte?.
        /// </summary>
        int? contosezionalemax; public int? ContoSezionaleMax { get => contosezionalemax; set { contosezionalemax = value; OnPropertyChanged("ContoSezionaleMax"); } }
        /// <summary>
        /// Same shape as the booking colours near the top: a Tabelle with LunghezzaMax(20) and its
        /// own notification string, which must match this property's name.
        /// </summary>
        Tabelle colorebookingpassante; [LunghezzaMax(20)] public Tabelle ColoreBookingPassante { get => colorebookingpassante; set { colorebookingpassante = value; OnPropertyChanged("ColoreBookingPassante"); } }
        int? idcanalepassanti; public int? IdCanalePassanti { get => idcanalepassanti; set { idcanalepassanti = value; OnPropertyChanged("IdCanalePassanti"); } }
        bool? swesposizionecaparra; public bool? swEsposizioneCaparra { get => swesposizionecaparra; set { swesposizionecaparra = value; OnPropertyChanged("swEsposizioneCaparra"); } }
        bool? swvariazioneprezzobaseimporto; public bool? swVariazionePrezzoBaseImporto { get => swvariazioneprezzobaseimporto; set { swvariazioneprezzobaseimporto = value; OnPropertyChanged("swVariazionePrezzoBaseImporto"); } }
        /// <summary>
        /// The two event codes are free strings with no LunghezzaMax attribute, so no length limit
        /// is declared for them at all.
        /// </summary>
        string codicelistaattesaeventi; public string CodiceListaAttesaEventi { get => codicelistaattesaeventi; set { codicelistaattesaeventi = value; OnPropertyChanged("CodiceListaAttesaEventi"); } }
        string codiceconfermatoeventi; public string CodiceConfermatoEventi { get => codiceconfermatoeventi; set { codiceconfermatoeventi = value; OnPropertyChanged("CodiceConfermatoEventi"); } }
        /// <summary>
        /// The notification string repeats the property name exactly as spelled,
        /// TipoRappresentazioneTableuEventi; bindings match on that exact text, so the two must
        /// change together.
        /// </summary>
        int? tiporappresentazionetableueventi; public int? TipoRappresentazioneTableuEventi { get => tiporappresentazionetableueventi; set { tiporappresentazionetableueventi = value; OnPropertyChanged("TipoRappresentazioneTableuEventi"); } }
        /// <summary>
        /// The three IdAddebitoEvento properties are separate nullable keys, and this class does
        /// not choose between them or require any of them to be set.
        /// </summary>
        int? idaddebitoeventoadulto; public int? IdAddebitoEventoAdulto { get => idaddebitoeventoadulto; set { idaddebitoeventoadulto = value; OnPropertyChanged("IdAddebitoEventoAdulto"); } }
        int? idaddebitoeventobambino; public int? IdAddebitoEventoBambino { get => idaddebitoeventobambino; set { idaddebitoeventobambino = value; OnPropertyChanged("IdAddebitoEventoBambino"); } }
        int? idaddebitoevento; public int? IdAddebitoEvento { get => idaddebitoevento; set { idaddebitoevento = value; OnPropertyChanged("IdAddebitoEvento"); } }
        bool? swnumerazionenc; public bool? swNumerazioneNC { get => swnumerazionenc; set { swnumerazionenc = value; OnPropertyChanged("swNumerazioneNC"); } }
        int? idcanaleeventi; public int? IdCanaleEventi { get => idcanaleeventi; set { idcanaleeventi = value; OnPropertyChanged("IdCanaleEventi"); } }
        /// <summary>
        /// Folder and path settings are raw strings; the setter neither checks that the location
        /// exists nor normalises separators or trailing slashes.
        /// </summary>
        string cartellamenueventi; public string CartellaMenuEventi { get => cartellamenueventi; set { cartellamenueventi = value; OnPropertyChanged("CartellaMenuEventi"); } }
        string pathacquisizionedocumenti; public string PathAcquisizioneDocumenti { get => pathacquisizionedocumenti; set { pathacquisizionedocumenti = value; OnPropertyChanged("PathAcquisizioneDocumenti"); } }
        /// <summary>
        /// byte? limits this day count to 0..255, so a longer span cannot be stored in it.
        /// </summary>
        byte? giornicancellazionedati; public byte? GiorniCancellazioneDati { get => giornicancellazionedati; set { giornicancellazionedati = value; OnPropertyChanged("GiorniCancellazioneDati"); } }
        bool? swsiglacanaleplanning; public bool? swSiglaCanalePlanning { get => swsiglacanaleplanning; set { swsiglacanaleplanning = value; OnPropertyChanged("swSiglaCanalePlanning"); } }
        bool? swalertdisponibilita; public bool? swAlertDisponibilita { get => swalertdisponibilita; set { swalertdisponibilita = value; OnPropertyChanged("swAlertDisponibilita"); } }
        bool? swesclusioneanticipohk; public bool? swEsclusioneAnticipoHK { get => swesclusioneanticipohk; set { swesclusioneanticipohk = value; OnPropertyChanged("swEsclusioneAnticipoHK"); } }
        int? giornianticipohk; public int? GiorniAnticipoHK { get => giornianticipohk; set { giornianticipohk = value; OnPropertyChanged("GiorniAnticipoHK"); } }
        /// <summary>
        /// Key, password and credential strings in this class go through the same setter pattern as
        /// any other property, so each assignment also raises a change notification carrying the
        /// property's name.
        /// </summary>
        string privatekeypassportscan; public string PrivateKeyPassportScan { get => privatekeypassportscan; set { privatekeypassportscan = value; OnPropertyChanged("PrivateKeyPassportScan"); } }
        string publickeypassportscan; public string PublicKeyPassportScan { get => publickeypassportscan; set { publickeypassportscan = value; OnPropertyChanged("PublicKeyPassportScan"); } }
        byte? numerocopiefatture; public byte? NumeroCopieFatture { get => numerocopiefatture; set { numerocopiefatture = value; OnPropertyChanged("NumeroCopieFatture"); } }
        /// <summary>
        /// The stamp automation flag and CodiceIvaBollo are independent; setting the flag does not
        /// require or fill the code string.
        /// </summary>
        bool? swautomatismobollo; public bool? swAutomatismoBollo { get => swautomatismobollo; set { swautomatismobollo = value; OnPropertyChanged("swAutomatismoBollo"); } }
        string codiceivabollo; public string CodiceIvaBollo { get => codiceivabollo; set { codiceivabollo = value; OnPropertyChanged("CodiceIvaBollo"); } }
        int? idcancellationpolicy; public int? IdCancellationPolicy { get => idcancellationpolicy; set { idcancellationpolicy = value; OnPropertyChanged("IdCancellationPolicy"); } }
        bool? swforzacolorepartenza; public bool? swForzaColorePartenza { get => swforzacolorepartenza; set { swforzacolorepartenza = value; OnPropertyChanged("swForzaColorePartenza"); } }
        /// <summary>
        /// POTipo is an int? while the other PO values are strings; nothing here ties the type
        /// value to which of the string fields are filled.
        /// </summary>
        int? potipo; public int? POTipo { get => potipo; set { potipo = value; OnPropertyChanged("POTipo"); } }
        string poid; public string POId { get => poid; set { poid = value; OnPropertyChanged("POId"); } }
        string poalias; public string POAlias { get => poalias; set { poalias = value; OnPropertyChanged("POAlias"); } }
        string pochiavesegreta; public string POChiaveSegreta { get => pochiavesegreta; set { pochiavesegreta = value; OnPropertyChanged("POChiaveSegreta"); } }
        string pocredentials; public string POCredentials { get => pocredentials; set { pocredentials = value; OnPropertyChanged("POCredentials"); } }
        string idurw; public string IdURW { get => idurw; set { idurw = value; OnPropertyChanged("IdURW"); } }
        byte? sezionaleautofatture; public byte? SezionaleAutoFatture { get => sezionaleautofatture; set { sezionaleautofatture = value; OnPropertyChanged("SezionaleAutoFatture"); } }
        string tipocassaautomatica; public string TipoCassaAutomatica { get => tipocassaautomatica; set { tipocassaautomatica = value; OnPropertyChanged("TipoCassaAutomatica"); } }
        /// <summary>
        /// X and Y are separate int? coordinates; assigning both raises two notifications, so a
        /// listener can briefly see the new X with the old Y.
        /// </summary>
        int? posizionemonitorcortesiax; public int? PosizioneMonitorCortesiaX { get => posizionemonitorcortesiax; set { posizionemonitorcortesiax = value; OnPropertyChanged("PosizioneMonitorCortesiaX"); } }
        int? posizionemonitorcortesiay; public int? PosizioneMonitorCortesiaY { get => posizionemonitorcortesiay; set { posizionemonitorcortesiay = value; OnPropertyChanged("PosizioneMonitorCortesiaY"); } }
        bool? swinvioschedinechiusura; public bool? swInvioSchedineChiusura { get => swinvioschedinechiusura; set { swinvioschedinechiusura = value; OnPropertyChanged("swInvioSchedineChiusura"); } }
        /// <summary>
        /// These three properties begin with a lower-case letter, and their OnPropertyChanged
        /// strings copy that casing exactly; a name that differs only in case would not match the
        /// property.
        /// </summary>
        int? owneridfacilecheckin; public int? owneridFacileCheckin { get => owneridfacilecheckin; set { owneridfacilecheckin = value; OnPropertyChanged("owneridFacileCheckin"); } }
        string userfacilecheckin; public string userFacileCheckin { get => userfacilecheckin; set { userfacilecheckin = value; OnPropertyChanged("userFacileCheckin"); } }
        string pwdfacilecheckin; public string pwdFacileCheckin { get => pwdfacilecheckin; set { pwdfacilecheckin = value; OnPropertyChanged("pwdFacileCheckin"); } }
        /// <summary>
        /// IdServizioParcheggio is a nullable key like the other Id properties, so null leaves it
        /// unset rather than pointing to service 0.
        /// </summary>
        int? idservizioparcheggio; public int? IdServizioParcheggio { get => idservizioparcheggio; set { idservizioparcheggio = value; OnPropertyChanged("IdServizioParcheggio"); } }

    }
}
