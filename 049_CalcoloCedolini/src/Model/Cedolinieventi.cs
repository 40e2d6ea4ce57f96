/*
 * Holds one payroll event row for an employment relationship and recomputes its daily indemnity
 * figures whenever an input amount or day count changes. Most properties follow one pattern: store
 * the backing field, then raise change notification through the inherited OnPropertyChanged. Eight
 * of the input setters also call AggiornaTotali, which derives the total days, the divisors and
 * the daily amounts from the current field values. Setting DataInizio raises
 * VerificaImponibileMesePrecedente, the same event the bound command raises. Validation for data
 * binding goes through the IDataErrorInfo indexer, which also resets the inherited IsValid flag on
 * each call.
 */
using Controlli.Command;
using Libreria;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;

namespace CalcoloCedolini.Model
{
    public class Cedolinieventi : ZENRELORModel, IDataErrorInfo
    {
        /// <summary>
        /// Backing fields for the public properties below; AggiornaTotali reads several of them
        /// directly instead of through their getters.
        /// </summary>
        private int id;
        private int idrapportolavoro;
        private string tipo;
        private DateTime datainizio;
        private DateTime? datafine;
        private int? giorniprecedenti;
        private DateTime? dataparto;
        private string sottotipo;
        private bool swanticipato;
        private bool swcalcoloseste;
        private decimal? imponibileindennita;
        private decimal? rateiindennita;
        private string tiporetribuzionemalattia;
        private int? meseriferimentoindennita;
        private int? giornilavoratiindennita;
        private int? festivitaindennita;
        private int? giorniferieindennita;
        private int? giornipermessiindennita;
        private int? altrigiorniindennita;
        private decimal? totalegiorni;
        private decimal? sestegiornate;
        private decimal? totalegiornicomplessivo;
        private decimal? feriepermessiindennita;
        private decimal? altricompensiindennita;
        private decimal? oreindennita;
        private bool? swnonretribuito;
        private decimal? divisorequota;
        private decimal? divisorerateo;
        private decimal? quotagiornaliera;
        private decimal? rateogiornaliero;
        private decimal? feriegiornaliere;
        private decimal? altrogiornaliero;
        private decimal? importogiornaliero;
        private bool swcancellabile;
        private bool? swtiposolidarietab;
        private decimal? percentualeriduzionesolidarietab;
        private bool? swpartogemellare;
        private bool? swincludifestivitacig;
        private bool? swescludi10;
        private bool? swantedlgs1482015;
        private string codicefiscalefamiliare;
        private bool? swmaggiorazioneratei;
        private string cisoanumprot;
        private string cisoanumaut;
        private decimal? cisoaretrgiornmp;
        private int? cisoanumgiornlavmp;
        private string cisoatiporetrlav;
        private decimal? orelavorabilimp;
        private int? giornilavorabilimp;
        private decimal? orelavorabilimediemp;

        /// <summary>
        /// Starts as an empty collection, so ListaCalcoli is non-null unless a caller assigns null
        /// through the setter.
        /// </summary>
        private ObservableCollection<Cedolinieventicalcoli> listacalcoli = new ObservableCollection<Cedolinieventicalcoli>();

        /// <summary>
        /// These three fields only store values; nothing in this class computes or reads them.
        /// </summary>
        private Cedolinieventiedilizia? calcoloedilizia;
        private DateTime? datainiziocalcolo;
        private DateTime? datafinecalcolo;

        /// <summary>
        /// Raised with EventArgs.Empty both by the command and by every assignment to DataInizio,
        /// so subscribers can react to a change of start date.
        /// </summary>
        public event EventHandler? VerificaImponibileMesePrecedente;
        public DelegateCommand VerificaImponibileMesePrecedenteCommand { get; private set; } = null!;

        public Cedolinieventi()
        {
            // The can-execute delegate always returns true, so the command is enabled in every
            // state of the model.
            VerificaImponibileMesePrecedenteCommand = new DelegateCommand(o => VerificaImponibileCommand(), o => true);
        }

        private void VerificaImponibileCommand()
        {
            // The null-conditional call makes raising safe when nobody has subscribed.
            VerificaImponibileMesePrecedente?.Invoke(this, EventArgs.Empty);
        }

        public int Id { get { return id; } set { id = value; OnPropertyChanged(); } }
        public int IdRapportoLavoro { get { return idrapportolavoro; } set { idrapportolavoro = value; OnPropertyChanged(); } }
        [LunghezzaMax(1)]
        public string Tipo { get { return tipo; } set { tipo = value; OnPropertyChanged(); } }
        /// <summary>
        /// The event is raised on every assignment, even one with an unchanged date, and before the
        /// change notification, so handlers already see the new datainizio.
        /// </summary>
        public DateTime DataInizio { get { return datainizio; } set { datainizio = value; VerificaImponibileCommand(); OnPropertyChanged(); } }
        public DateTime? DataFine { get { return datafine; } set { datafine = value; OnPropertyChanged(); } }
        public int? GiorniPrecedenti { get { return giorniprecedenti; } set { giorniprecedenti = value; OnPropertyChanged(); } }
        public DateTime? DataParto { get { return dataparto; } set { dataparto = value; OnPropertyChanged(); } }
        [LunghezzaMax(2)]
        public string SottoTipo { get { return sottotipo; } set { sottotipo = value; OnPropertyChanged(); } }
        /// <summary>
        /// Derived view of sottotipo: true only for "R". Assigning writes "R" or "N" straight into
        /// the backing field and bypasses the SottoTipo setter, so any other two-character code is
        /// overwritten.
        /// </summary>
        public bool swRicaduta { get { return sottotipo == "R"; } set { sottotipo = value ? "R" : "N"; OnPropertyChanged(); } }
        public bool swAnticipato { get { return swanticipato; } set { swanticipato = value; OnPropertyChanged(); } }
        public bool swCalcoloSeste { get { return swcalcoloseste; } set { swcalcoloseste = value; OnPropertyChanged(); } }
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? ImponibileIndennita { get { return imponibileindennita; } set { imponibileindennita = value; OnPropertyChanged(); AggiornaTotali(); } }
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? RateiIndennita { get { return rateiindennita; } set { rateiindennita = value; OnPropertyChanged(); AggiornaTotali(); } }
        [LunghezzaMax(1)]
        public string TipoRetribuzioneMalattia { get { return tiporetribuzionemalattia; } set { tiporetribuzionemalattia = value; OnPropertyChanged(); } }
        public int? MeseRiferimentoIndennita { get { return meseriferimentoindennita; } set { meseriferimentoindennita = value; OnPropertyChanged(); } }
        public int? GiorniLavoratiIndennita { get { return giornilavoratiindennita; } set { giornilavoratiindennita = value; OnPropertyChanged(); AggiornaTotali(); } }
        public int? FestivitaIndennita { get { return festivitaindennita; } set { festivitaindennita = value; OnPropertyChanged(); AggiornaTotali(); } }
        public int? GiorniFerieIndennita { get { return giorniferieindennita; } set { giorniferieindennita = value; OnPropertyChanged(); AggiornaTotali(); } }
        public int? GiorniPermessiIndennita { get { return giornipermessiindennita; } set { giornipermessiindennita = value; OnPropertyChanged(); AggiornaTotali(); } }
        public int? AltriGiorniIndennita { get { return altrigiorniindennita; } set { altrigiorniindennita = value; OnPropertyChanged(); AggiornaTotali(); } }
        public decimal? TotaleGiorni { get { return totalegiorni; } set { totalegiorni = value; OnPropertyChanged(); } }
        public decimal? SesteGiornate { get { return sestegiornate; } set { sestegiornate = value; OnPropertyChanged(); } }
        public decimal? TotaleGiorniComplessivo { get { return totalegiornicomplessivo; } set { totalegiornicomplessivo = value; OnPropertyChanged(); } }
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? FeriePermessiIndennita { get { return feriepermessiindennita; } set { feriepermessiindennita = value; OnPropertyChanged(); AggiornaTotali(); } }
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? AltriCompensiIndennita { get { return altricompensiindennita; } set { altricompensiindennita = value; OnPropertyChanged(); } }
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? OreIndennita { get { return oreindennita; } set { oreindennita = value; OnPropertyChanged(); } }
        public bool? swNonRetribuito { get { return swnonretribuito; } set { swnonretribuito = value; OnPropertyChanged(); } }
        /// <summary>
        /// The computed properties from here on do not call AggiornaTotali, so when AggiornaTotali
        /// assigns them there is no recursion.
        /// </summary>
        public decimal? DivisoreQuota { get { return divisorequota; } set { divisorequota = value; OnPropertyChanged(); } }
        public decimal? DivisoreRateo { get { return divisorerateo; } set { divisorerateo = value; OnPropertyChanged(); } }
        public decimal? QuotaGiornaliera { get { return quotagiornaliera; } set { quotagiornaliera = value; OnPropertyChanged(); } }
        public decimal? RateoGiornaliero { get { return rateogiornaliero; } set { rateogiornaliero = value; OnPropertyChanged(); } }
        public decimal? FerieGiornaliere { get { return feriegiornaliere; } set { feriegiornaliere = value; OnPropertyChanged(); } }
        public decimal? AltroGiornaliero { get { return altrogiornaliero; } set { altrogiornaliero = value; OnPropertyChanged(); } }
        public decimal? ImportoGiornaliero { get { return importogiornaliero; } set { importogiornaliero = value; OnPropertyChanged(); } }
        public bool swCancellabile { get { return swcancellabile; } set { swcancellabile = value; OnPropertyChanged(); } }
        public bool? swTipoSolidarietaB { get { return swtiposolidarietab; } set { swtiposolidarietab = value; OnPropertyChanged(); } }
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? PercentualeRiduzioneSolidarietaB { get { return percentualeriduzionesolidarietab; } set { percentualeriduzionesolidarietab = value; OnPropertyChanged(); } }
        public bool? swPartoGemellare { get { return swpartogemellare; } set { swpartogemellare = value; OnPropertyChanged(); } }
        public bool? swIncludiFestivitaCIG { get { return swincludifestivitacig; } set { swincludifestivitacig = value; OnPropertyChanged(); } }
        public bool? swEscludi10 { get { return swescludi10; } set { swescludi10 = value; OnPropertyChanged(); } }
        public bool? swAnteDlgs1482015 { get { return swantedlgs1482015; } set { swantedlgs1482015 = value; OnPropertyChanged(); } }
        [LunghezzaMax(33)]
        public string CodiceFiscaleFamiliare { get { return codicefiscalefamiliare; } set { codicefiscalefamiliare = value; OnPropertyChanged(); } }
        public bool? swMaggiorazioneRatei { get { return swmaggiorazioneratei; } set { swmaggiorazioneratei = value; OnPropertyChanged(); } }
        [LunghezzaMax(40)]
        public string CISOANumProt { get { return cisoanumprot; } set { cisoanumprot = value; OnPropertyChanged(); } }
        [LunghezzaMax(10)]
        public string CISOANumAut { get { return cisoanumaut; } set { cisoanumaut = value; OnPropertyChanged(); } }
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? CISOARetrGiornMP { get { return cisoaretrgiornmp; } set { cisoaretrgiornmp = value; OnPropertyChanged(); } }
        public int? CISOANumGiornLavMP { get { return cisoanumgiornlavmp; } set { cisoanumgiornlavmp = value; OnPropertyChanged(); } }
        [LunghezzaMax(1)]
        public string CISOATipoRetrLav { get { return cisoatiporetrlav; } set { cisoatiporetrlav = value; OnPropertyChanged(); } }
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? OreLavorabiliMP { get { return orelavorabilimp; } set { orelavorabilimp = value; OnPropertyChanged(); } }
        public int? GiorniLavorabiliMP { get { return giornilavorabilimp; } set { giornilavorabilimp = value; OnPropertyChanged(); } }
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? OreLavorabiliMedieMP { get { return orelavorabilimediemp; } set { orelavorabilimediemp = value; OnPropertyChanged(); } }
        #region IDataErrorInfo
        /// <summary>
        /// Returning null means the object as a whole never reports an error; only per-column
        /// messages come from the indexer.
        /// </summary>
        public string Error { get { return null; } }
        public string this[string columnName]
        {
            get
            {
                // Every indexer call recomputes IsValid from scratch, so bridator value reflects the
                // last column the binding asked about.
                IsValid = true;

                // The same message is used for every required field; errore stays null unless the
                // failing check matches the column being asked about.
                string msgerrore = "Campo obbligatorio";
                string errore = null;

                // Controlli campi inseriti.
                if (DataInizio == null) { IsValid = false; if (columnName == "DataInizio") errore = msgerrore; }

                // A null result tells the binding that the requested column has no error.
                return errore;
            }
        }
        #endregion

        /// <summary>
        /// Replacing the whole collection raises a notification, but changes to items inside it are
        /// only observed through the ObservableCollection itself.
        /// </summary>
        public ObservableCollection<Cedolinieventicalcoli> ListaCalcoli { get { return listacalcoli; } set { listacalcoli = value; OnPropertyChanged(); } }

        public Cedolinieventiedilizia? CalcoloEdilizia { get { return calcoloedilizia; } set { calcoloedilizia = value; OnPropertyChanged(); } }
        public DateTime? DataInizioCalcolo { get { return datainiziocalcolo; } set { datainiziocalcolo = value; OnPropertyChanged(); } }
        public DateTime? DataFineCalcolo { get { return datafinecalcolo; } set { datafinecalcolo = value; OnPropertyChanged(); } }

        /// <summary>
        /// Derives the day totals and daily amounts from the inputs, with a separate formula per
        /// Tipo. It is called from the input setters, so each edit recomputes everything from the
        /// current fields.
        /// </summary>
        public void AggiornaTotali()
        {
            #region DATI FISSI riparametrazione ore/retribuzione oraria
            int divisoreQuotaOperai = 25;       // 25 giorni.
            int divisoreRateoOperai = 26;       // 26 giorni.
            int divisoreAmministrativi = 30;    // 30 giorni.
            int divisoreGiornaliero = 300;
            #endregion

            // Stops before any computed field is written when FunzioniNumeriche.IsNullOrZero
            // reports the taxable amount, so the previous results stay as they were.
            if (FunzioniNumeriche.IsNullOrZero(ImponibileIndennita)) return;

            switch (Tipo)
            {
                // "M" and "P" share one formula because the first case falls through to the
                // second.
                case "M":   // Maternita'.
                case "P":   // Congedo Parentale.

                    // Sommatoria giorni remunerati con retribuzione.
                    // Ferie/festivita' + ferie maturate nel 2011 (Legge 148/2011).
                    // Non sono invece conteggiate le 6^ giornate.
                    int? sommatoria = 0;

                    #region Maternita

                    // Each day count is added only when it has a value, so a missing count counts
                    // as 0 and sommatoria is never null. This is what makes sommatoria.Value below
                    // safe.
                    if (giornilavoratiindennita.HasValue) { sommatoria = (0 + giornilavoratiindennita); }

                    if (festivitaindennita.HasValue) { sommatoria = sommatoria + festivitaindennita; }

                    if (giorniferieindennita.HasValue) { sommatoria = sommatoria + giorniferieindennita; }

                    if (giornipermessiindennita.HasValue) { sommatoria = sommatoria + giornipermessiindennita; }

                    if (altrigiorniindennita.HasValue) { sommatoria = sommatoria + altrigiorniindennita; }

                    decimal? seste = 0;
                    // Sixth days are 20% of the summed days, rounded to 2 decimals. Example: 20
                    // worked + 2 festivity + 3 holiday days gives 25, so seste = 5.00 and the
                    // overall total is 30.00. Without swcalcoloseste it stays 0.
                    if (swcalcoloseste) seste = (Math.Round((decimal)(sommatoria.Value * 0.20m), 2));

                    TotaleGiorni = (decimal?)sommatoria;
                    SesteGiornate = seste;
                    TotaleGiorniComplessivo = (decimal?)sommatoria + seste;

                    // Picks the divisors. "M" sets 26 for the quota and 25 for the accrual, "I"
                    // sets 30 for both, and any other value, null included, divides the quota by
                    // the overall day total and the accrual by 25.
                    switch (TipoRetribuzioneMalattia)
                    {
                        case "M":   // Manuali.
                            DivisoreQuota = divisoreRateoOperai;
                            DivisoreRateo = divisoreQuotaOperai;
                            break;
                        case "I":   // Impiegati.
                            DivisoreQuota = divisoreAmministrativi;
                            DivisoreRateo = divisoreAmministrativi;
                            break;
                        default:
                            // TotaleGiorniComplessivo was assigned just above from non-null
                            // values, so .Value cannot fail here. It can be 0 when every day count
                            // is missing.
                            DivisoreQuota = TotaleGiorniComplessivo.Value;
                            DivisoreRateo = divisoreQuotaOperai;
                            break;
                    }

                    // Resetting first means a zero divisor or a missing accrual amount leaves that
                    // part at 0 rather than at the value from an earlier run.
                    QuotaGiornaliera = 0;
                    RateoGiornaliero = 0;

                    // Math.Round with no mode uses banker's rounding, so 0.125 becomes 0.12.
                    // Example with the default divisors: 1500 over a total of 30 gives 50.00 and
                    // 250 accruals over 25 gives 10.00, so the daily amount is 60.00. With "M",
                    // 1500/26 = 57.69 and the result is 67.69.
                    if (DivisoreQuota != 0) { QuotaGiornaliera = Math.Round((decimal)((ImponibileIndennita / DivisoreQuota)), 2); }
                    if (DivisoreRateo != 0 && RateiIndennita != null) { RateoGiornaliero = Math.Round((decimal)((RateiIndennita / DivisoreRateo)), 2); }

                    // FerieGiornaliere and AltroGiornaliero are neither reset nor added in this
                    // case, so they keep whatever an earlier "I" calculation left in them.
                    ImportoGiornaliero = QuotaGiornaliera + RateoGiornaliero;
                    #endregion

                    break;
                // This case leaves TotaleGiorni, SesteGiornate, TotaleGiorniComplessivo and both
                // divisor properties unchanged; it uses fixed divisors held in locals.
                case "I":   // Indennita' giornaliera.

                    // calcolo nuova retribuzione x giorno per Indennita' Giornaliere, Congedo Malattia, CISOA, TIS.
                    QuotaGiornaliera = 0;
                    RateoGiornaliero = 0;
                    FerieGiornaliere = 0;
                    AltroGiornaliero = 0;

                    // The quota always divides by 25, whatever TipoRetribuzioneMalattia holds.
                    QuotaGiornaliera = Math.Round((decimal)(ImponibileIndennita / divisoreQuotaOperai), 2);

                    // Accruals and holiday/leave amounts are each spread over 300 days and skipped
                    // when null. Example: 300 accruals give 1.00 and 150 holiday pay gives 0.50.
                    if (RateiIndennita != null) RateoGiornaliero = Math.Round((decimal)(RateiIndennita / divisoreGiornaliero), 2);
                    if (FeriePermessiIndennita != null) FerieGiornaliere = Math.Round((decimal)(FeriePermessiIndennita / divisoreGiornaliero), 2);
                    // The other-pay amount is divided by bridator own day count and only when that
                    // count is non-zero. This avoids a division by zero. When the count is missing
                    // the part stays 0.
                    if (AltriCompensiIndennita != null && AltriGiorniIndennita != null && AltriGiorniIndennita != 0) { AltroGiornaliero = Math.Round((decimal)(AltriCompensiIndennita / (decimal?)AltriGiorniIndennita), 2); }
                    // Sum of the four rounded parts. Example: 1500/25 = 60.00, plus 1.00, plus
                    // 0.50, plus 100 over 4 other days = 25.00, gives 86.50.
                    ImportoGiornaliero = QuotaGiornaliera + RateoGiornaliero + FerieGiornaliere + AltroGiornaliero;
                    break;
                // Any other Tipo, null included, leaves every computed field as it was.
                default:
                    break;
            }
        }
    }
}
