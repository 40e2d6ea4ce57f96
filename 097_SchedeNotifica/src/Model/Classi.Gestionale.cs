/*
 * Holds the booking data models: guests on a booking detail row, their room links and charges,
 * customer or supplier account data, sales channels, hotel contracts with their periods, seasons,
 * dates, room types and prices, and free notes. Each class deriving from ZENRELORModel raises
 * OnPropertyChanged in every setter, so bound views refresh as values change; the contract classes
 * below Ctrhotel use plain properties with no notification. Three classes implement
 * IDataErrorInfo, and their indexers re-run every required-field rule on each call, so IsValid
 * describes the whole object after any column is queried. Contract data nests by id: Ctrhotel,
 * periods (IdCtrHotel), seasons (IdCtrHotelRiferimenti), dates and room types
 * (IdCtrHotelStagioni), prices (IdCtrHotelTipologie).
 */
using GestioneAnagrafica.Model;
using GestioneAnagrafica.View;
using GestioneAnagrafica.ViewModel;
using Libreria;
using System;

using System.Runtime.CompilerServices;

using System.ComponentModel;
using System.ComponentModel.DataAnnotations;
using System.Windows;
using System.Collections.ObjectModel;

namespace SchedeNotifica.Model
{
    /// <summary>
    /// One guest on a booking detail row, together with the booking and room data shown next to it.
    /// The only required value is IdPrenotazioniDettaglio; every other property may stay at its
    /// default.
    /// </summary>
    public class Prenotazionicomponenti : ZENRELORModel, IDataErrorInfo
    {
        #region Properties

        int id;
        public int Id { get { return id; } set { id = value; OnPropertyChanged(nameof(Id)); } }

        int idprenotazionidettaglio;
        public int IdPrenotazioniDettaglio { get { return idprenotazionidettaglio; } set { idprenotazionidettaglio = value; OnPropertyChanged(nameof(IdPrenotazioniDettaglio)); } }

        /// <summary>
        /// Nullable because a guest can be listed without a linked registry record. The Anagrafica
        /// object further down is a separate property, and neither setter updates the other.
        /// </summary>
        int? idanagrafica;
        public int? IdAnagrafica { get { return idanagrafica; } set { idanagrafica = value; OnPropertyChanged(nameof(IdAnagrafica)); } }

        bool? swpresente;
        public bool? swPresente { get { return swpresente; } set { swpresente = value; OnPropertyChanged(nameof(swPresente)); } }

        string codiceresidenzaistat;
        /// <summary>
        /// The setter stores the string as given, with no trimming or cutting; any four-character
        /// limit is applied only by code that reads the LunghezzaMax attribute.
        /// </summary>
        [LunghezzaMax(4)]
        public string CodiceResidenzaIstat { get { return codiceresidenzaistat; } set { codiceresidenzaistat = value; OnPropertyChanged(nameof(CodiceResidenzaIstat)); } }

        string esenzionetassasoggiorno;
        [LunghezzaMax(10)]
        public string EsenzioneTassaSoggiorno { get { return esenzionetassasoggiorno; } set { esenzionetassasoggiorno = value; OnPropertyChanged(nameof(EsenzioneTassaSoggiorno)); } }

        bool? swforzaturatassacliente;
        public bool? swForzaturaTassaCliente { get { return swforzaturatassacliente; } set { swforzaturatassacliente = value; OnPropertyChanged(nameof(swForzaturaTassaCliente)); } }

        /// <summary>
        /// Returning null means no object-level message is ever shown, so every error is reported
        /// through the indexer, one column at a time.
        /// </summary>
        public string Error { get { return null; } }
        public string this[string columnName]
        {
            get
            {
                // IsValid is reset to true on each call and is then cleared by any failing rule,
                // whatever column was asked for. For example, if IdPrenotazioniDettaglio is 0 and
                // the binding asks for "Camera", the result is null but IsValid ends up false.
                IsValid = true;
                string msgObbligatorio = "Campo obbligatorio";
                string result = null;
                // A zero id counts as missing, because an int property defaults to 0 when no
                // detail row has been assigned.
                if (IdPrenotazioniDettaglio == 0) { IsValid = false; if (columnName == "IdPrenotazioniDettaglio") { result = msgObbligatorio; } }
                return result;
            }
        }

        /// <summary>
        /// Holds the registry record for display or editing; assigning it does not copy its id into
        /// IdAnagrafica.
        /// </summary>
        Anagrafica anagrafica;
        public Anagrafica Anagrafica { get { return anagrafica; } set { anagrafica = value; OnPropertyChanged(nameof(Anagrafica)); } }

        int progressivo;
        public int Progressivo { get { return progressivo; } set { progressivo = value; OnPropertyChanged(nameof(Progressivo)); } }

        /// <summary>
        /// Null until assigned, since the constructor creates no collection; code that adds room
        /// changes must create the list first.
        /// </summary>
        ObservableCollection<Prenotazionicomponentirisorse> listacambi;
        public ObservableCollection<Prenotazionicomponentirisorse> ListaCambi { get { return listacambi; } set { listacambi = value; OnPropertyChanged(nameof(ListaCambi)); } }

        /// <summary>
        /// Assigning this directly does not update CameraArrivo, so the two stay in step only when
        /// the change goes through the CameraArrivo setter.
        /// </summary>
        Prenotazionicomponentirisorse istanzacameraarrivo;
        public Prenotazionicomponentirisorse IstanzaCameraArrivo { get { return istanzacameraarrivo; } set { istanzacameraarrivo = value; OnPropertyChanged(nameof(IstanzaCameraArrivo)); } }

        Prenotazionirisorse cameraarrivo;
        /// <summary>
        /// Setting a room also keeps IstanzaCameraArrivo in step: null clears the instance, and a
        /// non-null room reuses the existing instance or creates one, then points bridator Risorsa at
        /// the room. The instance's own ids are not filled here, so a new one still fails bridator
        /// IdPrenotazioniComponenti and IdPrenotazioniRisorse checks until they are set.
        /// </summary>
        public Prenotazionirisorse CameraArrivo { get { return cameraarrivo; } set { cameraarrivo = value; OnPropertyChanged(nameof(CameraArrivo)); if (value == null) { IstanzaCameraArrivo = null; } else { if (IstanzaCameraArrivo == null) { IstanzaCameraArrivo = new Prenotazionicomponentirisorse(); } IstanzaCameraArrivo.Risorsa = value; } } }

        string camera;
        /// <summary>
        /// A plain string kept apart from CameraArrivo; setting one leaves the other unchanged.
        /// </summary>
        public string Camera { get { return camera; } set { camera = value; OnPropertyChanged(nameof(Camera)); } }

        bool swselezionato;
        /// <summary>
        /// The notification uses a string literal instead of nameof, so renaming the property also
        /// means changing this text by hand, or bindings stop refreshing.
        /// </summary>
        public bool swSelezionato { get { return swselezionato; } set { swselezionato = value; OnPropertyChanged("swSelezionato"); } }

        int idprenotazioni;
        public int IdPrenotazioni { get { return idprenotazioni; } set { idprenotazioni = value; OnPropertyChanged(nameof(IdPrenotazioni)); } }

        int progressivoprenotazione;
        public int ProgressivoPrenotazione { get { return progressivoprenotazione; } set { progressivoprenotazione = value; OnPropertyChanged(nameof(ProgressivoPrenotazione)); } }

        TimeSpan? oraarrivoprenotazione;
        public TimeSpan? OraArrivoPrenotazione { get { return oraarrivoprenotazione; } set { oraarrivoprenotazione = value; OnPropertyChanged(nameof(OraArrivoPrenotazione)); } }

        string descrizioneprenotazione;
        public string DescrizionePrenotazione { get { return descrizioneprenotazione; } set { descrizioneprenotazione = value; OnPropertyChanged(nameof(DescrizionePrenotazione)); } }

        /// <summary>
        /// Non-nullable, so an unset date reads as DateTime.MinValue. Nothing here checks that
        /// DataPartenza comes after DataArrivo.
        /// </summary>
        DateTime dataarrivo;
        public DateTime DataArrivo { get { return dataarrivo; } set { dataarrivo = value; OnPropertyChanged(nameof(DataArrivo)); } }

        DateTime datapartenza;
        public DateTime DataPartenza { get { return datapartenza; } set { datapartenza = value; OnPropertyChanged(nameof(DataPartenza)); } }


        bool? swgruppoeffettivo;
        /// <summary>
        /// Like swSelezionato, this and the next few properties pass the name as a literal string,
        /// which must match the property name exactly.
        /// </summary>
        public bool? swGruppoEffettivo { get { return swgruppoeffettivo; } set { swgruppoeffettivo = value; OnPropertyChanged("swGruppoEffettivo"); } }

        bool? swtassasoggiornoperconto;
        public bool? swTassaSoggiornoPerConto { get { return swtassasoggiornoperconto; } set { swtassasoggiornoperconto = value; OnPropertyChanged("swTassaSoggiornoPerConto"); } }

        bool swcompilato;
        public bool swCompilato { get { return swcompilato; } set { swcompilato = value; OnPropertyChanged("swCompilato"); } }

        bool? swpermessoztl;
        public bool? swPermessoZtl { get { return swpermessoztl; } set { swpermessoztl = value; OnPropertyChanged("swPermessoZtl"); } }

        DateTime? dataorapermessoztl;
        /// <summary>
        /// Nullable, so a permit flag can be set while its date and time are still unknown; the two
        /// values are not checked against each other.
        /// </summary>
        public DateTime? DataOraPermessoZtl { get { return dataorapermessoztl; } set { dataorapermessoztl = value; OnPropertyChanged("DataOraPermessoZtl"); } }

        #endregion

        /// <summary>
        /// Leaves every id at 0 and every reference null, so a new instance fails validation until
        /// IdPrenotazioniDettaglio is set.
        /// </summary>
        public Prenotazionicomponenti() { }
    }

    /// <summary>
    /// Links one guest to one room resource. Both ids are required and count as missing when 0.
    /// </summary>
    public class Prenotazionicomponentirisorse : ZENRELORModel, IDataErrorInfo
    {
        #region Properties

        int id;
        public int Id { get { return id; } set { id = value; OnPropertyChanged(nameof(Id)); } }

        int idprenotazionicomponenti;
        public int IdPrenotazioniComponenti { get { return idprenotazionicomponenti; } set { idprenotazionicomponenti = value; OnPropertyChanged(nameof(IdPrenotazioniComponenti)); } }

        int idprenotazionirisorse;
        public int IdPrenotazioniRisorse { get { return idprenotazionirisorse; } set { idprenotazionirisorse = value; OnPropertyChanged(nameof(IdPrenotazioniRisorse)); } }

        public string Error { get { return null; } }
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string msgObbligatorio = "Campo obbligatorio";
                string result = null;
                // Both rules always run. With both ids at 0, asking for "IdPrenotazioniRisorse"
                // returns the required-field message from the second rule, and IsValid is false.
                if (IdPrenotazioniComponenti == 0) { IsValid = false; if (columnName == "IdPrenotazioniComponenti") { result = msgObbligatorio; } }
                if (IdPrenotazioniRisorse == 0) { IsValid = false; if (columnName == "IdPrenotazioniRisorse") { result = msgObbligatorio; } }
                return result;
            }
        }

        Prenotazionirisorse risorsa;
        /// <summary>
        /// The Risorsa object and IdPrenotazioniRisorse are separate; assigning the room here does
        /// not fill in its id, which is why validation can still fail.
        /// </summary>
        public Prenotazionirisorse Risorsa { get { return risorsa; } set { risorsa = value; OnPropertyChanged(nameof(Risorsa)); } }

        #endregion

        public Prenotazionicomponentirisorse() { }
    }

    /// <summary>
    /// A charge on a booking detail row, linked to a service and a department, with a start date,
    /// an optional end, quantity and value. The indexer requires six values and two text flags.
    /// </summary>
    public class Prenotazioniaddebiti : ZENRELORModel, IDataErrorInfo
    {
        #region Properties

        int id;
        public int Id { get { return id; } set { id = value; OnPropertyChanged(nameof(Id)); } }

        int idprenotazionidettaglio;
        public int IdPrenotazioniDettaglio { get { return idprenotazionidettaglio; } set { idprenotazionidettaglio = value; OnPropertyChanged(nameof(IdPrenotazioniDettaglio)); } }

        int idservizio;
        public int IdServizio { get { return idservizio; } set { idservizio = value; OnPropertyChanged(nameof(IdServizio)); } }

        /// <summary>
        /// IdServizio and IdReparto are validated, while the Servizio and Reparto objects further
        /// down are not, and setting an object does not update the matching id.
        /// </summary>
        int idreparto;
        public int IdReparto { get { return idreparto; } set { idreparto = value; OnPropertyChanged(nameof(IdReparto)); } }

        DateTime datainizio;
        public DateTime DataInizio { get { return datainizio; } set { datainizio = value; OnPropertyChanged(nameof(DataInizio)); } }

        DateTime? datafine;
        /// <summary>
        /// Optional end of the charge; nothing here compares it with DataInizio, so an end before
        /// the start is accepted.
        /// </summary>
        public DateTime? DataFine { get { return datafine; } set { datafine = value; OnPropertyChanged(nameof(DataFine)); } }

        byte? periodicita;
        /// <summary>
        /// Nullable byte with no range check, so any value from 0 to 255, or none, is stored.
        /// </summary>
        public byte? Periodicita { get { return periodicita; } set { periodicita = value; OnPropertyChanged(nameof(Periodicita)); } }

        string tipoaddebito;
        [LunghezzaMax(1)]
        public string TipoAddebito { get { return tipoaddebito; } set { tipoaddebito = value; OnPropertyChanged(nameof(TipoAddebito)); } }

        decimal quantita;
        /// <summary>
        /// The digit limits only describe the value for code that reads these attributes; the
        /// setter itself stores any decimal, for example 123456.789.
        /// </summary>
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal Quantita { get { return quantita; } set { quantita = value; OnPropertyChanged(nameof(Quantita)); } }

        decimal valore;
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal Valore { get { return valore; } set { valore = value; OnPropertyChanged(nameof(Valore)); } }

        string addebito;
        [LunghezzaMax(1)]
        public string Addebito { get { return addebito; } set { addebito = value; OnPropertyChanged(nameof(Addebito)); } }

        public string Error
        {
            get { return null; }
        }
        public string this[string columnName]
        {
            get
            {
                // Same pattern as the other indexers: IsValid restarts at true and each of the
                // eight rules below can clear it, whatever column is queried.
                IsValid = true;

                string msgObbligatorio = "Campo obbligatorio";

                string result = null;

                // Each column has at most one rule, so result is set at most once, and the last
                // matching rule does not hide an earlier one.
                if (IdPrenotazioniDettaglio == 0) { IsValid = false; if (columnName == "IdPrenotazioniDettaglio") { result = msgObbligatorio; } }
                if (IdServizio == 0) { IsValid = false; if (columnName == "IdServizio") { result = msgObbligatorio; } }
                if (IdReparto == 0) { IsValid = false; if (columnName == "IdReparto") { result = msgObbligatorio; } }
                // A date that was never assigned keeps the default DateTime.MinValue and so counts
                // as missing.
                if (DataInizio == DateTime.MinValue) { IsValid = false; if (columnName == "DataInizio") { result = msgObbligatorio; } }
                // IsNullOrEmpty does not reject blanks, so a single space passes as a valid type.
                if (string.IsNullOrEmpty(TipoAddebito)) { IsValid = false; if (columnName == "TipoAddebito") { result = msgObbligatorio; } }
                // Only exact zero fails here: 0.00 is rejected, while -1 or 0.01 passes.
                if (Quantita == 0) { IsValid = false; if (columnName == "Quantita") { result = msgObbligatorio; } }
                // Likewise a zero value is rejected while a negative one passes, so the check asks
                // for a value, not bridator sign.
                if (Valore == 0) { IsValid = false; if (columnName == "Valore") { result = msgObbligatorio; } }
                // Like TipoAddebito, an empty string fails but a single space is accepted.
                if (string.IsNullOrEmpty(Addebito)) { IsValid = false; if (columnName == "Addebito") { result = msgObbligatorio; } }

                return result;
            }
        }

        Servizi servizio;
        /// <summary>
        /// Kept apart from IdServizio; the service object is used for display, and only the id is
        /// validated.
        /// </summary>
        public Servizi Servizio { get { return servizio; } set { servizio = value; OnPropertyChanged(nameof(Servizio)); } }

        Reparti reparto;
        public Reparti Reparto { get { return reparto; } set { reparto = value; OnPropertyChanged(nameof(Reparto)); } }

        #endregion

        /// <summary>
        /// Leaves all required values at zero, MinValue or null, so a new charge is invalid until
        /// every required field is filled in.
        /// </summary>
        public Prenotazioniaddebiti() { }
    }

    /// <summary>
    /// Customer or supplier account data with no validation; every property only stores bridator value
    /// and raises the change.
    /// </summary>
    public class Clifor : ZENRELORModel
    {
        #region Properties

        int id;
        public int Id { get { return id; } set { id = value; OnPropertyChanged(nameof(Id)); } }

        int idanagrafica;
        public int IdAnagrafica { get { return idanagrafica; } set { idanagrafica = value; OnPropertyChanged(nameof(IdAnagrafica)); } }

        string ragionprinevane;
        public string RagionprineVane { get { return ragionprinevane; } set { ragionprinevane = value; OnPropertyChanged(nameof(RagionprineVane)); } }

        int codice;
        public int Codice { get { return codice; } set { codice = value; OnPropertyChanged(nameof(Codice)); } }

        string condizionepagamento;
        public string CondizionePagamento { get { return condizionepagamento; } set { condizionepagamento = value; OnPropertyChanged(nameof(CondizionePagamento)); } }

        string iban;
        public string Iban { get { return iban; } set { iban = value; OnPropertyChanged(nameof(Iban)); } }

        string bic;
        public string Bic { get { return bic; } set { bic = value; OnPropertyChanged(nameof(Bic)); } }

        string tipologiarid;
        public string TipologiaRid { get { return tipologiarid; } set { tipologiarid = value; OnPropertyChanged(nameof(TipologiaRid)); } }

        string zona;
        public string Zona { get { return zona; } set { zona = value; OnPropertyChanged(nameof(Zona)); } }

        /// <summary>
        /// A short, unlike the int ids around it, so its value range is limited to that of a short.
        /// </summary>
        short? idsettoreattivita;
        public short? IdSettoreAttivita { get { return idsettoreattivita; } set { idsettoreattivita = value; OnPropertyChanged(nameof(IdSettoreAttivita)); } }

        string esenzioneiva;
        public string EsenzioneIva { get { return esenzioneiva; } set { esenzioneiva = value; OnPropertyChanged(nameof(EsenzioneIva)); } }

        DateTime? inizioesenzioneiva;
        /// <summary>
        /// Start and end of the exemption are both optional, and their order is not checked.
        /// </summary>
        public DateTime? InizioEsenzioneIva { get { return inizioesenzioneiva; } set { inizioesenzioneiva = value; OnPropertyChanged(nameof(InizioEsenzioneIva)); } }

        DateTime? fineesenzioneiva;
        public DateTime? FineEsenzioneIva { get { return fineesenzioneiva; } set { fineesenzioneiva = value; OnPropertyChanged(nameof(FineEsenzioneIva)); } }

        string numeroesenzioneiva;
        public string NumeroEsenzioneIva { get { return numeroesenzioneiva; } set { numeroesenzioneiva = value; OnPropertyChanged(nameof(NumeroEsenzioneIva)); } }

        DateTime? dataesenzioneiva;
        public DateTime? DataEsenzioneIva { get { return dataesenzioneiva; } set { dataesenzioneiva = value; OnPropertyChanged(nameof(DataEsenzioneIva)); } }

        string protocolloesenzioneiva;
        public string ProtocolloEsenzioneIva { get { return protocolloesenzioneiva; } set { protocolloesenzioneiva = value; OnPropertyChanged(nameof(ProtocolloEsenzioneIva)); } }

        int? idsottocontocosto;
        public int? IdSottocontoCosto { get { return idsottocontocosto; } set { idsottocontocosto = value; OnPropertyChanged(nameof(IdSottocontoCosto)); } }

        int? idsottocontoricavo;
        public int? IdSottocontoRicavo { get { return idsottocontoricavo; } set { idsottocontoricavo = value; OnPropertyChanged(nameof(IdSottocontoRicavo)); } }

        string tipoblacklist;
        public string TipoBlackList { get { return tipoblacklist; } set { tipoblacklist = value; OnPropertyChanged(nameof(TipoBlackList)); } }

        string controllosaldo;
        public string ControlloSaldo { get { return controllosaldo; } set { controllosaldo = value; OnPropertyChanged(nameof(ControlloSaldo)); } }

        string tipoinsoluto;
        public string TipoInsoluto { get { return tipoinsoluto; } set { tipoinsoluto = value; OnPropertyChanged(nameof(TipoInsoluto)); } }

        decimal? totaleinsoluti;
        public decimal? TotaleInsoluti { get { return totaleinsoluti; } set { totaleinsoluti = value; OnPropertyChanged(nameof(TotaleInsoluti)); } }

        byte? numeroinsoluti;
        /// <summary>
        /// A nullable byte, so the stored count cannot go above 255.
        /// </summary>
        public byte? Numeroinsoluti { get { return numeroinsoluti; } set { numeroinsoluti = value; OnPropertyChanged(nameof(Numeroinsoluti)); } }

        int? idclientecontabilizzazionefatture;
        public int? IdClienteContabilizzazioneFatture { get { return idclientecontabilizzazionefatture; } set { idclientecontabilizzazionefatture = value; OnPropertyChanged(nameof(IdClienteContabilizzazioneFatture)); } }

        int? idclientefatturagirotre;
        public int? IdClienteFatturaGiroTre { get { return idclientefatturagirotre; } set { idclientefatturagirotre = value; OnPropertyChanged(nameof(IdClienteFatturaGiroTre)); } }

        string gestionefido;
        public string GestioneFido { get { return gestionefido; } set { gestionefido = value; OnPropertyChanged(nameof(GestioneFido)); } }

        decimal? importofido;
        public decimal? ImportoFido { get { return importofido; } set { importofido = value; OnPropertyChanged(nameof(ImportoFido)); } }

        int? idlistinovendita;
        public int? IdListinoVendita { get { return idlistinovendita; } set { idlistinovendita = value; OnPropertyChanged(nameof(IdListinoVendita)); } }

        decimal? scontofisso;
        public decimal? ScontoFisso { get { return scontofisso; } set { scontofisso = value; OnPropertyChanged(nameof(ScontoFisso)); } }

        int? idtipoporto;
        public int? IdTipoPorto { get { return idtipoporto; } set { idtipoporto = value; OnPropertyChanged(nameof(IdTipoPorto)); } }

        int? idtipospedizione;
        public int? IdTipoSpedizione { get { return idtipospedizione; } set { idtipospedizione = value; OnPropertyChanged(nameof(IdTipoSpedizione)); } }

        bool? swcalcolospesefattura;
        public bool? swCalcoloSpeseFattura { get { return swcalcolospesefattura; } set { swcalcolospesefattura = value; OnPropertyChanged(nameof(swCalcoloSpeseFattura)); } }

        bool? swraggruppamentoddt;
        public bool? swRaggruppamentoDDT { get { return swraggruppamentoddt; } set { swraggruppamentoddt = value; OnPropertyChanged(nameof(swRaggruppamentoDDT)); } }

        bool? swraggruppamentoordini;
        public bool? swRaggruppamentoOrdini { get { return swraggruppamentoordini; } set { swraggruppamentoordini = value; OnPropertyChanged(nameof(swRaggruppamentoOrdini)); } }

        bool? swraggruppamentoeffetti;
        public bool? swRaggruppamentoEffetti { get { return swraggruppamentoeffetti; } set { swraggruppamentoeffetti = value; OnPropertyChanged(nameof(swRaggruppamentoEffetti)); } }

        bool? swraggruppamentodestinazioni;
        public bool? swRaggruppamentoDestinazioni { get { return swraggruppamentodestinazioni; } set { swraggruppamentodestinazioni = value; OnPropertyChanged(nameof(swRaggruppamentoDestinazioni)); } }

        bool? swindirizzoribaresidenza;
        public bool? swIndirizzoRibaResidenza { get { return swindirizzoribaresidenza; } set { swindirizzoribaresidenza = value; OnPropertyChanged(nameof(swIndirizzoRibaResidenza)); } }

        byte? numerocopiefatture;
        /// <summary>
        /// Nullable byte with no lower bound other than 0; a value of 0 is stored as is.
        /// </summary>
        public byte? NumeroCopieFatture { get { return numerocopiefatture; } set { numerocopiefatture = value; OnPropertyChanged(nameof(NumeroCopieFatture)); } }

        string avvisoemissionedocumenti;
        public string AvvisoEmissioneDocumenti { get { return avvisoemissionedocumenti; } set { avvisoemissionedocumenti = value; OnPropertyChanged(nameof(AvvisoEmissioneDocumenti)); } }

        int? fitonumeroautorizzazione;
        public int? fitoNumeroAutorizzazione { get { return fitonumeroautorizzazione; } set { fitonumeroautorizzazione = value; OnPropertyChanged(nameof(fitoNumeroAutorizzazione)); } }

        DateTime? fitodataautorizzazione;
        public DateTime? fitoDataAutorizzazione { get { return fitodataautorizzazione; } set { fitodataautorizzazione = value; OnPropertyChanged(nameof(fitoDataAutorizzazione)); } }

        string fitoenteautorizzazione;
        public string fitoEnteAutorizzazione { get { return fitoenteautorizzazione; } set { fitoenteautorizzazione = value; OnPropertyChanged(nameof(fitoEnteAutorizzazione)); } }

        string fitodestinazione;
        public string fitoDestinazione { get { return fitodestinazione; } set { fitodestinazione = value; OnPropertyChanged(nameof(fitoDestinazione)); } }

        byte? fitotipoacquirente;
        public byte? fitoTipoAcquirente { get { return fitotipoacquirente; } set { fitotipoacquirente = value; OnPropertyChanged(nameof(fitoTipoAcquirente)); } }

        string accisestatoprovenienzadestinazione;
        public string acciseStatoProvenienzaDestinazione { get { return accisestatoprovenienzadestinazione; } set { accisestatoprovenienzadestinazione = value; OnPropertyChanged(nameof(acciseStatoProvenienzaDestinazione)); } }

        int? accisetipooperatore;
        public int? acciseTipoOperatore { get { return accisetipooperatore; } set { accisetipooperatore = value; OnPropertyChanged(nameof(acciseTipoOperatore)); } }

        string accisecodice;
        public string acciseCodice { get { return accisecodice; } set { accisecodice = value; OnPropertyChanged(nameof(acciseCodice)); } }

        int? htltipocliente;
        public int? htlTipoCliente { get { return htltipocliente; } set { htltipocliente = value; OnPropertyChanged(nameof(htlTipoCliente)); } }

        int? htltiporapporto;
        public int? htlTipoRapporto { get { return htltiporapporto; } set { htltiporapporto = value; OnPropertyChanged(nameof(htlTipoRapporto)); } }

        int? htlswdocumentorf;
        public int? htlswDocumentoRF { get { return htlswdocumentorf; } set { htlswdocumentorf = value; OnPropertyChanged(nameof(htlswDocumentoRF)); } }

        int? htlidctrhotel;
        public int? htlIdCtrHotel { get { return htlidctrhotel; } set { htlidctrhotel = value; OnPropertyChanged(nameof(htlIdCtrHotel)); } }

        decimal? htlcommissione;
        public decimal? htlCommissione { get { return htlcommissione; } set { htlcommissione = value; OnPropertyChanged(nameof(htlCommissione)); } }

        decimal? htlcommissionequotafissa;
        public decimal? htlCommissioneQuotaFissa { get { return htlcommissionequotafissa; } set { htlcommissionequotafissa = value; OnPropertyChanged(nameof(htlCommissioneQuotaFissa)); } }

        string htlcodiceiva;
        public string htlCodiceIva { get { return htlcodiceiva; } set { htlcodiceiva = value; OnPropertyChanged(nameof(htlCodiceIva)); } }

        string htlcoloretableau;
        public string htlColoreTableau { get { return htlcoloretableau; } set { htlcoloretableau = value; OnPropertyChanged(nameof(htlColoreTableau)); } }

        #endregion

        /// <summary>
        /// Leaves every nullable value null and every non-nullable one at its default.
        /// </summary>
        public Clifor() { }
    }

    /// <summary>
    /// A sales channel with an id, description and type. It has no validation, and each setter only
    /// stores the value and raises the change.
    /// </summary>
    public class Canali : ZENRELORModel
    {
        #region Properties

        int id;
        public int Id { get { return id; } set { id = value; OnPropertyChanged(nameof(Id)); } }

        string descrizione;
        public string Descrizione { get { return descrizione; } set { descrizione = value; OnPropertyChanged(nameof(Descrizione)); } }

        string tipo;
        public string Tipo { get { return tipo; } set { tipo = value; OnPropertyChanged(nameof(Tipo)); } }

        #endregion

        public Canali() { }
    }

    /// <summary>
    /// The head of a hotel contract. Its own fields raise change notification, while the two lists
    /// below are auto properties that do not.
    /// </summary>
    public class Ctrhotel : ZENRELORModel
    {
        #region Properties

        int id;
        public int Id { get { return id; } set { id = value; OnPropertyChanged(nameof(Id)); } }

        string descrizione;
        public string Descrizione { get { return descrizione; } set { descrizione = value; OnPropertyChanged(nameof(Descrizione)); } }

        string colore;
        public string Colore { get { return colore; } set { colore = value; OnPropertyChanged(nameof(Colore)); } }

        bool? swserie;
        public bool? swSerie { get { return swserie; } set { swserie = value; OnPropertyChanged(nameof(swSerie)); } }

        #endregion

        public Ctrhotel() { }

        /// <summary>
        /// Null until assigned; replacing the list raises no PropertyChanged, so a binding keeps
        /// showing the old list.
        /// </summary>
        public ObservableCollection<Ctrhotelriferimenti> ListaRiferimenti { get; set; }

        /// <summary>
        /// Unlike the other contract classes, this list hangs directly off the contract, while
        /// Ctrhoteldate itself carries IdCtrHotelStagioni.
        /// </summary>
        public ObservableCollection<Ctrhoteldate> ListaDate { get; set; }
    }

    /// <summary>
    /// A single start date within a season, tied to it by IdCtrHotelStagioni. It has no end date
    /// and no change notification, since it does not derive from ZENRELORModel.
    /// </summary>
    public class Ctrhoteldate
    {
        #region Properties

        public int Id { get; set; }

        /// <summary>
        /// Matches Ctrhotelstagioni.Id; nothing here checks that the season exists.
        /// </summary>
        public int IdCtrHotelStagioni { get; set; }

        public DateTime DataInizio { get; set; }

        #endregion

        public Ctrhoteldate() { }
    }

    /// <summary>
    /// A season of a contract period, with bridator dates and room types. The setters do not raise
    /// change notification, so a new list assigned here is not seen by bindings.
    /// </summary>
    public class Ctrhotelstagioni
    {
        #region Properties

        public int Id { get; set; }

        public int IdCtrHotelRiferimenti { get; set; }

        public string Stagione { get; set; }

        /// <summary>
        /// Both a release day count and a release date can be stored; this class does not say which
        /// one applies when both are set.
        /// </summary>
        public byte? GiorniRelease { get; set; }

        public DateTime? DataRelease { get; set; }

        ObservableCollection<Ctrhoteldate> listadate;
        public ObservableCollection<Ctrhoteldate> ListaDate { get { return listadate; } set { listadate = value; } }

        ObservableCollection<Ctrhoteltipologie> listatipologie;
        public ObservableCollection<Ctrhoteltipologie> ListaTipologie { get { return listatipologie; } set { listatipologie = value; } }

        #endregion

        public Ctrhotelstagioni() { }
    }

    /// <summary>
    /// A contract period from DataInizio to DataFine, with bridator seasons. The order of the two dates
    /// is not checked here.
    /// </summary>
    public class Ctrhotelriferimenti
    {
        #region Properties

        /// <summary>
        /// Matches Ctrhotelriferimenti.IdCtrHotel entries against Ctrhotel.Id; no check links the
        /// two here.
        /// </summary>
        public int Id { get; set; }

        public int IdCtrHotel { get; set; }

        public DateTime DataInizio { get; set; }

        public DateTime DataFine { get; set; }

        public string Note { get; set; }

        public string NoteScarico { get; set; }

        public bool? swNoteScaricoArrivo { get; set; }

        /// <summary>
        /// Nullable byte with no range check, so any value from 0 to 255 is accepted.
        /// </summary>
        public byte? GiornoArrivo { get; set; }

        public string Riferimento { get; set; }

        ObservableCollection<Ctrhotelstagioni> liststagioni;
        /// <summary>
        /// Null until assigned, because the constructor creates no collection; callers must set it
        /// before adding seasons.
        /// </summary>
        public ObservableCollection<Ctrhotelstagioni> ListaStagioni { get { return liststagioni; } set { liststagioni = value; } }

        #endregion

        public Ctrhotelriferimenti() { }
    }

    /// <summary>
    /// A room type within a season with bridator room counts and prices.
    /// </summary>
    public class Ctrhoteltipologie
    {
        #region Properties

        public int Id { get; set; }

        public int IdCtrHotelStagioni { get; set; }

        /// <summary>
        /// The room type id, paired with IdCtrHotelStagioni, places this row in one season.
        /// </summary>
        public int IdTipologieRisorse { get; set; }

        /// <summary>
        /// NumeroCamere is a nullable byte, while NumeroCamereGarantite is a nullable int, and
        /// nothing checks that the guaranteed count stays within the total.
        /// </summary>
        public byte? NumeroCamere { get; set; }

        public int? NumeroCamereGarantite { get; set; }

        ObservableCollection<Ctrhotelprezzi> listaprezzi;
        /// <summary>
        /// Null until assigned, like the other contract lists, and assigning it raises no
        /// notification.
        /// </summary>
        public ObservableCollection<Ctrhotelprezzi> ListaPrezzi { get { return listaprezzi; } set { listaprezzi = value; } }

        #endregion

        public Ctrhoteltipologie() { }
    }

    /// <summary>
    /// Prices for one service under one room type of a season, linked to Ctrhoteltipologie by
    /// IdCtrHotelTipologie. It has no notification and no validation.
    /// </summary>
    public class Ctrhotelprezzi
    {
        #region Properties

        public int Id { get; set; }

        public int IdCtrHotelTipologie { get; set; }

        public int IdServizi { get; set; }

        /// <summary>
        /// Each price is nullable, so a price that was never entered (null) stays distinct from a
        /// price of 0.
        /// </summary>
        public decimal? Prezzo1 { get; set; }

        public decimal? PrezzoDUS { get; set; }

        public decimal? Prezzo2 { get; set; }

        public decimal? Prezzo3 { get; set; }

        public decimal? Prezzo4 { get; set; }

        #endregion

        public Ctrhotelprezzi() { }
    }

    /// <summary>
    /// A free-text note with an id and description; it has no validation, and each setter raises
    /// the change.
    /// </summary>
    public class Annotazioni : ZENRELORModel
    {
        #region Properties

        int id;
        public int Id { get { return id; } set { id = value; OnPropertyChanged(nameof(Id)); } }

        string descrizione;
        public string Descrizione { get { return descrizione; } set { descrizione = value; OnPropertyChanged(nameof(Descrizione)); } }

        #endregion

        public Annotazioni() { }
    }
}
