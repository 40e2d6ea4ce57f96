/*
 * Defines the WPF-bound data objects for the housekeeping screens: a work-day holder with lookup
 * lists, the per-room Housekeeping row, its timed detail notes and their quantities, a lookup
 * table entry and a sector-to-resource assignment. Each class derives from ZENRELORModel, and most
 * setters store the value and then call OnPropertyChanged with the property's own name, so bound
 * controls refresh when a value is assigned. Housekeeping turns its stored status codes, dates,
 * times and guest count into display text through read-only properties. Tooltip joins Rigo, Rigo1,
 * Rigo2 and Rigo3 into one multi-line text. Parent and child objects are tied by id fields and by
 * ObservableCollection lists, some of which the constructors create empty.
 */
using Controlli;
using Libreria;
using Libreria.GestioneTabelle;
using Libreria.Model;
using Main;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows;
using System.Windows.Media;


namespace HouseKeeping.Model
{
    /// <summary>
    /// Holds the chosen work date and four lookup lists of Tabelle. No constructor runs here, so
    /// each list is null until a caller assigns one. Assigning a new list raises that property's
    /// change, while adding or removing items inside a list is reported by the ObservableCollection
    /// itself.
    /// </summary>
    public class HouseKeepingGestione : ZENRELORModel
    {
        DateTime datalavoro;
        ObservableCollection<Tabelle> listarisorse;
        ObservableCollection<Tabelle> listatecnici;
        ObservableCollection<Tabelle> listafacchini;
        ObservableCollection<Tabelle> listatipiintervento;

        public DateTime DataLavoro { get { return this.datalavoro; } set { this.datalavoro = value; OnPropertyChanged("DataLavoro"); } }
        public ObservableCollection<Tabelle> ListaRisorse { get { return this.listarisorse; } set { this.listarisorse = value; OnPropertyChanged("ListaRisorse"); } }
        public ObservableCollection<Tabelle> ListaTecnici { get { return this.listatecnici; } set { this.listatecnici = value; OnPropertyChanged("ListaTecnici"); } }
        public ObservableCollection<Tabelle> ListaFacchini { get { return this.listafacchini; } set { this.listafacchini = value; OnPropertyChanged("ListaFacchini"); } }
        public ObservableCollection<Tabelle> ListaTipiIntervento { get { return this.listatipiintervento; } set { this.listatipiintervento = value; OnPropertyChanged("ListaTipiIntervento"); } }
    }

    /// <summary>
    /// One housekeeping row for a room or common area, with bridator guests, dates, status codes and
    /// linen data. The computed description properties below raise no change notification of their
    /// own, except the two time texts.
    /// </summary>
    public class Housekeeping: ZENRELORModel
    {
        int id;
        DateTime data;
        /// <summary>
        /// Display copy of data, written by the Data setter; assigning DataVisualizzata directly
        /// leaves data unchanged.
        /// </summary>
        string datavisualizzata;
        int? idrisorsa;
        string tiporisorsa;
        string tipo;
        int? ospiti;
        int? ospitimovimentazione;
        string stato;
        string pcpreparata;
        TimeSpan? pcorapartenza;
        string pcmovimentazione;
        TimeSpan? pcoraarrivo;
        string pcpreparazione;
        string pcnote;
        DateTime? pcdataarrivo;
        DateTime? pcdatapartenza;
        string pcstato;
        int? idtecnico;
        string descrizione;
        int? idtecnicodestinatario;
        int? idpreparazioneprecedente;
        int? idmovimentazione;
        bool? pcswgruppo;
        bool? pcswnonrifatta;
        bool? pcswcambio;
        bool? pcswlatecheckout;
        int? idprenotazionirisorse;
        DateTime? dataprossimoarrivo;
        string lineacortesia;
        int? idsettore;
        int? idsettoreorigine;
        string codicesettore;
        string codicesettoreorigine;
        DateTime? datainizio;
        DateTime? datafine;
        int? giornifrequenza;
        /// <summary>
        /// Of the four collection fields, only listadettaglio is created by the constructor;
        /// listabiancheria, listalostfound and listamanutenzioni stay null until assigned.
        /// </summary>
        ObservableCollection<Biancheria> listabiancheria;
        string cameratrasferimento;
        int? piano;
        int? raggruppamento;
        bool swnuovorecord;
        Visibility swbiancheria;
        Visibility swmanutenzioni;
        Visibility swlostfound;
        ObservableCollection<Housekeepingdettaglio> listadettaglio;
        ObservableCollection<Housekeeping> listalostfound;
        ObservableCollection<Housekeeping> listamanutenzioni;
        string descrizionecameriera;

        public int Id { get { return this.id; }  set { this.id = value; OnPropertyChanged("Id");  } }
        /// <summary>
        /// Setting Data also rewrites DataVisualizzata with DateTime's default ToString, which
        /// follows the current culture. Both therefore stay in step only when the value goes
        /// through Data.
        /// </summary>
        public DateTime Data { get { return this.data; } set { this.data = value; OnPropertyChanged("Data"); DataVisualizzata = value.ToString(); } }
        public string DataVisualizzata { get { return this.datavisualizzata; } set { this.datavisualizzata = value; OnPropertyChanged("DataVisualizzata"); } }
        public int? IdRisorsa{ get { return this.idrisorsa; } set { this.idrisorsa = value; OnPropertyChanged("IdRisorsa"); } }
        public string TipoRisorsa { get { return this.tiporisorsa; } set { this.tiporisorsa = value; OnPropertyChanged("TipoRisorsa"); } }
        [LunghezzaMax(2)]
        public string Tipo { get { return this.tipo; } set { this.tipo = value; OnPropertyChanged("Tipo"); } }
        [CifreIntere(2)]
        public int? Ospiti { get { return this.ospiti; } set { this.ospiti = value; OnPropertyChanged("Ospiti"); } }
        public int? OspitiMovimentazione { get { return this.ospitimovimentazione; } set { this.ospitimovimentazione = value; OnPropertyChanged("OspitiMovimentazione"); } }
        [LunghezzaMax(1)]
        public string Stato { get { return this.stato; } set { this.stato = value; OnPropertyChanged("Stato"); } }
        [LunghezzaMax(50)]
        public string PCPreparata { get { return this.pcpreparata; } set { this.pcpreparata = value; OnPropertyChanged("PCPreparata"); } }
        /// <summary>
        /// Also notifies DescrizioneOraPartenza, because that text is computed from this value and
        /// has no setter to raise bridator own notification.
        /// </summary>
        public TimeSpan? PCOraPartenza { get { return this.pcorapartenza; } set { this.pcorapartenza = value; OnPropertyChanged("PCOraPartenza"); OnPropertyChanged("DescrizioneOraPartenza"); } }
        [LunghezzaMax(50)]
        public string PCMovimentazione { get { return this.pcmovimentazione; } set { this.pcmovimentazione = value; OnPropertyChanged("PCMovimentazione"); } }
        /// <summary>
        /// Like PCOraPartenza, this setter also notifies DescrizioneOraArrivo, the text computed
        /// from this time.
        /// </summary>
        public TimeSpan? PCOraArrivo { get { return this.pcoraarrivo; } set { this.pcoraarrivo = value; OnPropertyChanged("PCOraArrivo"); OnPropertyChanged("DescrizioneOraArrivo"); } }

        [LunghezzaMax(50)]
        public string PCPreparazione { get { return this.pcpreparazione; } set { this.pcpreparazione = value; OnPropertyChanged("PCPreparazione"); } }
        [LunghezzaMax(70)]
        public string PCNote { get { return this.pcnote; } set { this.pcnote = value; OnPropertyChanged("PCNote"); } }
        public DateTime? PCDataArrivo { get { return this.pcdataarrivo; } set { this.pcdataarrivo = value; OnPropertyChanged("PCDataArrivo"); } }
        public DateTime? PCDataPartenza { get { return this.pcdatapartenza; } set { this.pcdatapartenza = value; OnPropertyChanged("PCDataPartenza"); } }
        [LunghezzaMax(50)]
        public string PCStato { get { return this.pcstato; } set { this.pcstato = value; OnPropertyChanged("PCStato"); } }
        public int? IdTecnico { get { return this.idtecnico; } set { this.idtecnico = value; OnPropertyChanged("IdTecnico"); } }
        [LunghezzaMax(70)]
        public string Descrizione { get { return this.descrizione; } set { this.descrizione = value; OnPropertyChanged("Descrizione"); } }
        public int? IdTecnicoDestinatario { get { return this.idtecnicodestinatario; } set { this.idtecnicodestinatario = value; OnPropertyChanged("IdTecnicoDestinatario"); } }
        /// <summary>
        /// IdMercato is an auto-property and raises no change notification, unlike the fields
        /// around it.
        /// </summary>
        public int? IdMercato { get; set; }
        public int? IdPreparazionePrecedente { get { return this.idpreparazioneprecedente; } set { this.idpreparazioneprecedente = value; OnPropertyChanged("IdPreparazionePrecedente"); } }
        public int? IdMovimentazione { get { return this.idmovimentazione; } set { this.idmovimentazione = value; OnPropertyChanged("IdMovimentazione"); } }
        public bool? PCswGruppo { get { return this.pcswgruppo; } set { this.pcswgruppo = value; OnPropertyChanged("PCswGruppo"); } }
        public bool? PCswNonRifatta { get { return this.pcswnonrifatta; } set { this.pcswnonrifatta = value; OnPropertyChanged("PCswNonRifatta"); } }
        public bool? PCswCambio { get { return this.pcswcambio; } set { this.pcswcambio = value; OnPropertyChanged("PCswCambio"); } }
        public bool? PCswLateCheckout { get { return this.pcswlatecheckout; } set { this.pcswlatecheckout = value; OnPropertyChanged("PCswLateCheckout"); } }
        public int? IdPrenotazioniRisorse { get { return this.idprenotazionirisorse; } set { this.idprenotazionirisorse = value; OnPropertyChanged("IdPrenotazioniRisorse"); } }
        public DateTime? DataProssimoArrivo { get { return this.dataprossimoarrivo; } set { this.dataprossimoarrivo = value; OnPropertyChanged("DataProssimoArrivo"); } }
        public string LineaCortesia { get { return this.lineacortesia; } set { this.lineacortesia = value; OnPropertyChanged("LineaCortesia"); } }
        public int? IdSettore { get { return this.idsettore; } set { this.idsettore = value; OnPropertyChanged("IdSettore"); } }
        public int? IdSettoreOrigine { get { return this.idsettoreorigine; } set { this.idsettoreorigine = value; OnPropertyChanged("IdSettoreOrigine"); } }
        public string CodiceSettore { get { return this.codicesettore; } set { this.codicesettore = value; OnPropertyChanged("CodiceSettore"); } }
        public string CodiceSettoreOrigine { get { return this.codicesettoreorigine; } set { this.codicesettoreorigine = value; OnPropertyChanged("CodiceSettoreOrigine"); } }
        public DateTime? DataInizio { get { return this.datainizio; } set { this.datainizio = value; OnPropertyChanged("DataInizio"); } }
        public DateTime? DataFine { get { return this.datafine; } set { this.datafine = value; OnPropertyChanged("DataFine"); } }
        public int? GiorniFrequenza { get { return this.giornifrequenza; } set { this.giornifrequenza = value; OnPropertyChanged("GiorniFrequenza"); } }

        /// <summary>
        /// htc, Codice, ColoreStato and Ordine are plain auto-properties without notification;
        /// Codice supplies the identifier shown in Rigo.
        /// </summary>
        public housekeepingtipicambio htc { get; set; }
        public string Codice { get; set; }
        public Brush ColoreStato { get; set; }

        public short? Ordine { get; set; }
        public ObservableCollection<Biancheria> ListaBiancheria { get { return this.listabiancheria; } set { this.listabiancheria = value; OnPropertyChanged("ListaBiancheria"); } }
        public string CameraTrasferimento { get { return this.cameratrasferimento; } set { this.cameratrasferimento = value; OnPropertyChanged("CameraTrasferimento"); } }
        public int? Piano { get { return this.piano; } set { this.piano = value; OnPropertyChanged("Piano"); } }
        public int? Raggruppamento { get { return this.raggruppamento; } set { this.raggruppamento = value; OnPropertyChanged("Raggruppamento"); } }
        /// <summary>
        /// Maps the PCStato code to an uppercase label; null and any code not listed fall through
        /// to the empty string. For "TA", CameraTrasferimento is appended, or "..." when it is null
        /// or empty. So PCStato "TA" with CameraTrasferimento "12" gives "TRASF. A 12".
        /// </summary>
        public string DescrizioneStatoPrecedente
        {
            get
            {
                string result = string.Empty;

                switch (PCStato)
                {
                    case "F":
                        result = "FERMATA";
                        break;
                    case "P":
                        result = "PARTENZA";
                        break;
                    case "TA":
                        result = "TRASF. A ";
                        if (!string.IsNullOrEmpty(CameraTrasferimento))
                            result += CameraTrasferimento;
                        else
                            result += "...";
                        break;
                    case "FS":
                        // The short F.USO label is chosen only when InfoGlobali.LicenzaUso equals
                        // "84"; any other value, null included, gives FUORI SERVIZIO.
                        result = InfoGlobali.LicenzaUso == "84"? "F.USO" : "FUORI SERVIZIO";
                        break;
                    case "NR":
                        result = "NON RIFATTA";
                        break;
                    case "U":
                        result = "DAY USE";
                        break;
                }

                return result;
            }
        }
        /// <summary>
        /// Maps the PCMovimentazione code to a label the same way as DescrizioneStatoPrecedente;
        /// null and unlisted codes give the empty string.
        /// </summary>
        public string DescrizioneMovimentazione
        {
            get
            {
                string result = string.Empty;

                switch (PCMovimentazione)
                {
                    case "F":
                        result = "FERMATA";
                        break;
                    case "A":
                        result = "ARRIVO";
                        break;
                    case "AF":
                        // No space follows "ARR.", so the date, in the current culture's short
                        // format, comes directly after it. DataProssimoArrivo must hold a value
                        // whenever the code is "AF", because reading .Value on an empty nullable
                        // throws InvalidOperationException.
                        result = "ARR." + DataProssimoArrivo.Value.ToShortDateString();
                        break;
                    case "TD":
                        result = "TRASF. DA ";
                        if (!string.IsNullOrEmpty(CameraTrasferimento))
                            result += CameraTrasferimento;
                        else
                            result += "...";
                        break;
                    case "FS":
                        // Same LicenzaUso test and labels as in DescrizioneStatoPrecedente.
                        result = InfoGlobali.LicenzaUso == "84"? "F.USO" : "FUORI SERVIZIO";
                        break;
                }

                return result;
            }
        }

        /// <summary>
        /// Both texts format as two-digit hours and minutes, dropping seconds, and give empty when
        /// the time is null. For example, 7h 5m gives "07:05". Hours only covers 0 to 23, so a
        /// TimeSpan of a day or more loses bridator days.
        /// </summary>
        public string DescrizioneOraArrivo { get { string outString = string.Empty; if (PCOraArrivo.HasValue) { outString = PCOraArrivo.Value.Hours.ToString("00") + ":" + PCOraArrivo.Value.Minutes.ToString("00"); } return outString; } }
        public string DescrizioneOraPartenza { get { string outString = string.Empty; if (PCOraPartenza.HasValue) { outString = PCOraPartenza.Value.Hours.ToString("00") + ":" + PCOraPartenza.Value.Minutes.ToString("00"); } return outString; } }


        /// <summary>
        /// Builds the guest count and stay dates into one line, skipping each part that
        /// FunzioniNumeriche.IsNullOrZero reports as empty. The parts keep a fixed order. When
        /// Ospiti is skipped, the text starts with the leading space of " dal ". With Ospiti 2 and
        /// only an arrival date set, the result is "Ospiti 2 dal " followed by that date.
        /// </summary>
        public string Info
        {
            get
            {
                string result = string.Empty;
                if (!FunzioniNumeriche.IsNullOrZero(Ospiti))
                {
                    result = "Ospiti " + Ospiti.ToString();
                }

                if (!FunzioniNumeriche.IsNullOrZero(PCDataArrivo))
                {
                    result += " dal " + PCDataArrivo.Value.ToShortDateString();
                }

                if (!FunzioniNumeriche.IsNullOrZero(PCDataPartenza))
                {
                    result += " al " + PCDataPartenza.Value.ToShortDateString();
                }

                return result;
            }
        }

        /// <summary>
        /// Starts with "Camera" only when TipoRisorsa is exactly "C"; any other value, null
        /// included, gives "Area comune". It then appends the same guest and date parts as Info, in
        /// lowercase. So Codice "12", TipoRisorsa "C", Ospiti 3 and no dates give "Camera 12 ospiti
        /// 3".
        /// </summary>
        public string Rigo
        {
            get
            {
                string result = "Camera " + Codice;
                if (TipoRisorsa != "C")
                    result = "Area comune " + Codice;

                if (!FunzioniNumeriche.IsNullOrZero(Ospiti))
                    result += " ospiti " + Ospiti.ToString();

                if (!FunzioniNumeriche.IsNullOrZero(PCDataArrivo))
                    result += " dal " + PCDataArrivo.Value.ToShortDateString();

                if (!FunzioniNumeriche.IsNullOrZero(PCDataPartenza))
                    result += " al " + PCDataPartenza.Value.ToShortDateString();

                return result;
            }
        }
        /// <summary>
        /// Shows the raw PCStato code, not its label. The preparata part is added only when
        /// DescrizioneStatoPrecedente gives a non-empty label for PCStato, and it then appends
        /// PCPreparata as stored. The departure time uses the TimeSpan custom format hh\:mm, which,
        /// like DescrizioneOraPartenza, shows only the hour of the day and the minutes.
        /// </summary>
        public string Rigo1
        {
            get
            {
                string result = string.Empty;

                if (!string.IsNullOrWhiteSpace(PCStato))
                    result = "Stato " + PCStato;

                if (!string.IsNullOrWhiteSpace(DescrizioneStatoPrecedente))
                    result += " preparata " + PCPreparata;

                if (!FunzioniNumeriche.IsNullOrZero(PCOraPartenza))
                    result += " ora partenza " + PCOraPartenza.Value.ToString(@"hh\:mm");

                return result;
            }
        }
        /// <summary>
        /// Unlike Rigo1, the movement part shows the DescrizioneMovimentazione label rather than
        /// the code, so the "AF" requirement on DataProssimoArrivo applies here and through Tooltip
        /// too. When PCMovimentazione is blank but later parts are present, the text starts with a
        /// space.
        /// </summary>
        public string Rigo2
        {
            get
            {
                string result = string.Empty;

                if (!string.IsNullOrWhiteSpace(PCMovimentazione))
                    result = "Movimentazione " + DescrizioneMovimentazione;

                if (!FunzioniNumeriche.IsNullOrZero(PCOraArrivo))
                    result += " ora arrivo " + PCOraArrivo.Value.ToString(@"hh\:mm");

                if (!string.IsNullOrWhiteSpace(PCPreparazione))
                    result += " preparazione " + PCPreparazione;

                return result;
            }
        }

        /// <summary>
        /// Empty unless PCNote contains non-blank text.
        /// </summary>
        public string Rigo3
        {
            get
            {
                string result = string.Empty;

                if (!string.IsNullOrWhiteSpace(PCNote))
                    result = "Note " + PCNote;

                return result;
            }
        }
        /// <summary>
        /// Rigo always comes first, even when only its prefix and Codice are filled. Rigo1 to Rigo3
        /// are each added on a new line with one leading space, and only when they are non-blank,
        /// so a row with notes alone gives two lines. Each of those getters runs twice here, once
        /// for the blank test and once for the append.
        /// </summary>
        public string Tooltip
        {
            get
            {
                string result = this.Rigo;

                if (!string.IsNullOrWhiteSpace(Rigo1))
                    result += Environment.NewLine + " " + Rigo1;

                if (!string.IsNullOrWhiteSpace(Rigo2))
                    result += Environment.NewLine + " " + Rigo2;

                if (!string.IsNullOrWhiteSpace(Rigo3))
                    result += Environment.NewLine + " " + Rigo3;

                return result;
            }
        }
        /// <summary>
        /// These auto-properties carry screen state with no change notification.
        /// </summary>
        public StatoHousekeeping StatoHouseKeeping { get; set; }
        public string LFMDescrizioneListView { get; set; }
        public bool swNuovoRecord { get { return Id <= 0; } set { this.swnuovorecord = value; OnPropertyChanged("swNuovoRecord"); } }
        public string BtnAggiornaChiudi { get; set; }
        public bool swSepara { get; set; }
        /// <summary>
        /// The three Visibility setters store the value without calling OnPropertyChanged, so a
        /// change made after binding reaches the view only if something else raises the
        /// notification.
        /// </summary>
        public Visibility swBiancheria { get { return this.swbiancheria; } set { this.swbiancheria = value; } }
        public Visibility swManutenzioni { get { return this.swmanutenzioni; } set { this.swmanutenzioni = value; } }
        public Visibility swLostFound { get { return this.swlostfound; } set { this.swlostfound = value; } }
        /// <summary>
        /// Replacing any of these three lists raises its property change; the detail list starts
        /// empty, the other two start null.
        /// </summary>
        public ObservableCollection<Housekeepingdettaglio> ListaDettaglio { get { return this.listadettaglio; } set { this.listadettaglio = value; OnPropertyChanged("ListaDettaglio"); } }
        public ObservableCollection<Housekeeping> ListaLostFound { get { return this.listalostfound; } set { this.listalostfound = value; OnPropertyChanged("ListaLostFound"); } }
        public ObservableCollection<Housekeeping> ListaManutenzioni { get { return this.listamanutenzioni; } set { this.listamanutenzioni = value; OnPropertyChanged("ListaManutenzioni"); } }

        /// <summary>
        /// Thirteen fixed linen quantity slots as plain auto-properties with no notification;
        /// nothing in this class links them to ListaBiancheria.
        /// </summary>
        public int? QuantitaBiancheria01 { get; set; }
        public int? QuantitaBiancheria02 { get; set; }
        public int? QuantitaBiancheria03 { get; set; }
        public int? QuantitaBiancheria04 { get; set; }
        public int? QuantitaBiancheria05 { get; set; }
        public int? QuantitaBiancheria06 { get; set; }
        public int? QuantitaBiancheria07 { get; set; }
        public int? QuantitaBiancheria08 { get; set; }
        public int? QuantitaBiancheria09 { get; set; }
        public int? QuantitaBiancheria10 { get; set; }
        public int? QuantitaBiancheria11 { get; set; }
        public int? QuantitaBiancheria12 { get; set; }
        public int? QuantitaBiancheria13 { get; set; }
        /// <summary>
        /// Stored and notified like the other text fields; no other property here reads it.
        /// </summary>
        public string DescrizioneCameriera { get { return this.descrizionecameriera; } set { this.descrizionecameriera = value; OnPropertyChanged("DescrizioneCameriera"); } }

        /// <summary>
        /// Only ListaDettaglio is created here. The three Visibility flags start Hidden, which in
        /// WPF still reserves their layout space, unlike Collapsed.
        /// </summary>
        public Housekeeping()
        {
            ListaDettaglio = new ObservableCollection<Housekeepingdettaglio>();
            swBiancheria = Visibility.Hidden;
            swManutenzioni = Visibility.Hidden;
            swLostFound = Visibility.Hidden;
        }
    }

    /// <summary>
    /// One timed note on a housekeeping row, linked by IdHousekeeping, with bridator own list of
    /// quantities.
    /// </summary>
    public class Housekeepingdettaglio : ZENRELORModel
    {
        int id;
        int idhousekeeping;
        DateTime dataora;
        string nota;
        string tipo;
        int idtecnico;
        ObservableCollection<Housekeepingdettaglioquantita> listaquantita;
        /// <summary>
        /// nometecnico is stored on its own and is not derived from idtecnico in this class.
        /// </summary>
        string nometecnico;

        /// <summary>
        /// ordine is a non-nullable int, so an unset order reads as 0.
        /// </summary>
        int ordine;
        public int Id { get { return id; } set { this.id = value; OnPropertyChanged("Id"); } }
        public int IdHousekeeping { get { return idhousekeeping; } set { this.idhousekeeping = value; OnPropertyChanged("IdHousekeeping"); } }
        public DateTime DataOra { get { return dataora; } set { this.dataora = value; OnPropertyChanged("DataOra"); } }
        [LunghezzaMax(70)]
        public string Nota { get { return nota; } set { this.nota = value; OnPropertyChanged("Nota"); } }
        [LunghezzaMax(2)]
        public string Tipo { get { return tipo; } set { this.tipo = value; OnPropertyChanged("Tipo"); } }
        /// <summary>
        /// IdTecnico is a non-nullable int here, while the parent row uses int?, so a missing
        /// technician reads as 0.
        /// </summary>
        public int IdTecnico { get { return idtecnico; } set { this.idtecnico = value; OnPropertyChanged("IdTecnico"); } }
        public ObservableCollection<Housekeepingdettaglioquantita> ListaQuantita { get { return this.listaquantita; } set { this.listaquantita = value; OnPropertyChanged("ListaQuantita"); } }
        public string NomeTecnico { get { return nometecnico; } set { this.nometecnico = value; OnPropertyChanged("NomeTecnico"); } }
        /// <summary>
        /// Creates ListaQuantita empty, so callers can add quantities without a null check.
        /// Replacing the list later raises ListaQuantita.
        /// </summary>
        public Housekeepingdettaglio()
        {
            ListaQuantita = new ObservableCollection<Housekeepingdettaglioquantita>();
        }

        public int Ordine { get { return ordine; } set { this.ordine = value; OnPropertyChanged("Ordine"); } }

    }

    /// <summary>
    /// One quantity line under a Housekeepingdettaglio, joined by IdHousekeepingdettaglio. Only Id
    /// and that link raise change notification. The three quantities, the table id and the
    /// description are plain auto-properties, so bindings are not told when they change after
    /// binding.
    /// </summary>
    public class Housekeepingdettaglioquantita : ZENRELORModel
    {
        int id;
        int idhousekeepingdettaglio;
        public int Id { get { return id; } set { this.id = value; OnPropertyChanged("Id"); } }
        public int IdHousekeepingdettaglio { get { return idhousekeepingdettaglio; } set { this.idhousekeepingdettaglio = value; OnPropertyChanged("IdHousekeepingdettaglio"); } }
        public int? Quantita { get; set; }
        public int? QuantitaRitirataSporca { get; set; }
        public int? QuantitaRitirataPulita { get; set; }

        /// <summary>
        /// The id and description are set separately; the description is not looked up from the id
        /// in this class.
        /// </summary>
        public int IdHousekeepingtabelle { get; set; }
        public string DescrizioneHousekeepingtabelle { get; set; }

    }

    /// <summary>
    /// One configurable housekeeping table entry with codes, switches, durations and an order.
    /// Every property raises its own change notification. The nullable switches keep an unset state
    /// apart from true and false, except SelezioneStampa, which is a plain bool that starts false.
    /// </summary>
    public class Housekeepingtabelle : ZENRELORModel   
    {
        int id;
        string tipo;
        string descrizione;
        bool? swpersona;
        bool? swcambio;
        string sigla;
        int? duratacambiolenzuola;
        int? durataminimacambiolenzuola;
        bool? swescludibidet;
        string lineacortesia;
       bool? swbidet;
       string notegovernante;
       bool? swsoloingresso;
       int? ordine;
       string siglakingsize;
       /// <summary>
       /// selezionestampa is the only non-nullable switch in this class.
       /// </summary>
       bool selezionestampa;
        public int Id { get { return id; } set { this.id = value; OnPropertyChanged("Id"); } }
        [LunghezzaMax(1)]
        public string Tipo { get { return tipo; } set { this.tipo = value; OnPropertyChanged("Tipo"); } }
        [LunghezzaMax(50)]
        public string Descrizione { get { return descrizione; } set { this.descrizione = value; OnPropertyChanged("Descrizione"); } }
        public bool? swPersona { get { return swpersona; } set { this.swpersona = value; OnPropertyChanged("swPersona"); } }
        public bool? swCambio { get { return swcambio; } set { this.swcambio = value; OnPropertyChanged("swCambio"); } }
        [LunghezzaMax(4)]
        public string Sigla { get { return sigla; } set { this.sigla = value; OnPropertyChanged("Sigla"); } }
        public int? DurataCambioLenzuola { get { return duratacambiolenzuola; } set { this.duratacambiolenzuola = value; OnPropertyChanged("DurataCambioLenzuola"); } }
        public int? DurataMinimaCambioLenzuola { get { return durataminimacambiolenzuola; } set { this.durataminimacambiolenzuola = value; OnPropertyChanged("DurataMinimaCambioLenzuola"); } }
        public bool? swEscludiBidet { get { return swescludibidet; } set { this.swescludibidet = value; OnPropertyChanged("swEscludiBidet"); } }
        [LunghezzaMax(3)]
        public string LineaCortesia { get { return lineacortesia; } set { this.lineacortesia = value; OnPropertyChanged("LineaCortesia"); } }
        public bool? swBidet { get { return swbidet; } set { this.swbidet = value; OnPropertyChanged("swBidet"); } }
        public string NoteGovernante { get { return notegovernante; } set { this.notegovernante = value; OnPropertyChanged("NoteGovernante"); } }
        public bool? swSoloIngresso { get { return swsoloingresso; } set { this.swsoloingresso = value; OnPropertyChanged("swSoloIngresso"); } }
        public int? Ordine { get { return ordine; } set { this.ordine = value; OnPropertyChanged("Ordine"); } }
        public string SiglaKingSize { get { return siglakingsize; } set { this.siglakingsize = value; OnPropertyChanged("SiglaKingSize"); } }

        public bool SelezioneStampa { get { return selezionestampa; } set { this.selezionestampa = value; OnPropertyChanged("SelezioneStampa"); } }
    }

    /// <summary>
    /// Ties a resource, by IdRisorsa and the display name Risorsa, to a sector by IdSettore over a
    /// DataInizio to DataFine period, with an optional Ordine. DataInizio and DataFine are
    /// non-nullable, so an unset one holds DateTime.MinValue. The class also implements
    /// IDataErrorInfo for WPF validation.
    /// </summary>
    public class Housekeepingsettoririsorse : ZENRELORModel , IDataErrorInfo
    {
        int id;
        int idsettore;
        DateTime datainizio;
        DateTime datafine;
        int idrisorsa;
        string risorsa;
        short? ordine;

        public int Id { get { return id; } set { this.id = value; OnPropertyChanged("Id"); } }
        public int IdSettore { get { return idsettore; } set { this.idsettore = value; OnPropertyChanged("IdSettore"); } }
        public DateTime DataInizio { get { return datainizio; } set { this.datainizio = value; OnPropertyChanged("DataInizio"); }}
        public DateTime DataFine { get { return datafine; } set { this.datafine = value; OnPropertyChanged("DataFine"); }}
        public int IdRisorsa { get { return idrisorsa; } set { this.idrisorsa = value; OnPropertyChanged("IdRisorsa"); } }
        /// <summary>
        /// Error returns null, so WPF finds no object-level error text.
        /// </summary>
        public string Error { get { return null; } }
        /// <summary>
        /// For every column name, the indexer sets the inherited IsValid to true and returns null,
        /// so WPF validation reports no error for any field.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;

                string message = "Campo obbligatorio";
                string result = null;

                return result;
            }
        }
        /// <summary>
        /// Display name of the resource, stored separately from IdRisorsa and not derived from it
        /// here.
        /// </summary>
        public string Risorsa { get { return this.risorsa; } set { this.risorsa = value; OnPropertyChanged("Risorsa"); } }

        /// <summary>
        /// Nullable short, so an assignment may have no order at all.
        /// </summary>
        public short? Ordine { get { return ordine; } set { this.ordine = value; OnPropertyChanged("Ordine"); } }
    }

}
