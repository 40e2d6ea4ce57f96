using Libreria;
using System;
using System.Linq;
using System.ComponentModel;
using System.Collections.ObjectModel;

namespace CalcoliMensili.Model
{
    /// <summary>
    /// Absence event of one employment relationship. Setting any day count or amount that feeds the
    /// daily allowance recomputes the derived totals, divisors and daily amounts at once, so those
    /// derived properties hold the last computed values.
    /// </summary>
    public class Cedolinieventi : ZENRELORModel, IDataErrorInfo
    {

        private ObservableCollection<Cedolinieventicalcoli> listacalcoli = new ObservableCollection<Cedolinieventicalcoli>();
        private Cedolinieventiedilizia calcoloedilizia = new Cedolinieventiedilizia();

        /// <summary>
        /// Id dell'Evento
        /// </summary>
        private int id;
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        /// <summary>
        /// IdRapportoLavoro del rapporto
        /// </summary>
        private int idrapportolavoro;
        public int IdRapportoLavoro
        {
            get { return idrapportolavoro; }
            set
            {
                idrapportolavoro = value;
                OnPropertyChanged("IdRapportoLavoro");
            }
        }

        /// <summary>
        /// Tipo dell'evento - M: Malattia - I: Infortunio - C: Maternità - A: Altre Indennità
        /// </summary>
        private string tipo;
        [LunghezzaMax(1)]
        public string Tipo
        {

            get { return tipo; }
            set
            {
                tipo = value;
                OnPropertyChanged("Tipo");
            }
        }
        /// <summary>
        /// Data Inizio Evento
        /// </summary>
        private DateTime datainizio;
        public DateTime DataInizio
        {

            get { return datainizio; }
            set
            {
                datainizio = value;
                OnPropertyChanged("DataInizio");
            }
        }

        /// <summary>
        /// Data Fine Evento
        /// </summary>
        private Nullable<DateTime> datafine;
        public Nullable<DateTime> DataFine
        {

            get { return datafine; }
            set
            {
                datafine = value;
                OnPropertyChanged("DataFine");
            }
        }

        /// <summary>
        /// Giorni di malattia precedenti
        /// </summary>
        private Nullable<int> giorniprecedenti;
        public Nullable<int> GiorniPrecedenti
        {

            get { return giorniprecedenti; }
            set
            {
                giorniprecedenti = value;
                OnPropertyChanged("GiorniPrecedenti");
            }
        }

        /// <summary>
        /// Per la maternità la data del parto
        /// </summary>
        private Nullable<DateTime> dataparto;
        public Nullable<DateTime> DataParto
        {

            get { return dataparto; }
            set
            {
                dataparto = value;
                OnPropertyChanged("DataParto");
            }
        }
        /// <summary>
        /// Queste note sono solo su Maternità se no occorre adeguare l'enumerato
        /// I - Ineterruzione
        /// M - Proseguimento Interruzione MAM
        /// A - Aborto
        /// S - Gravidanza a rischio
        /// P - Parto Prematuro
        /// C - Congedo di maternità unico
        /// CT - Congedo trentino
        /// 
        /// Query per visualizzare i dati dei cedolini anche senza causale
        /// select case 
        /// when ev.sottotipo = 'CT' then 'CT-C.M. unico prov. Trento'  
        /// when ev.sottotipo = 'C' then 'C-C.M. unico nazionale' 
        /// when ev.sottotipo = 'I' then 'I-Interruzione' 
        /// when ev.sottotipo = 'M' then 'M-Secondo Mese di Interruzione' 
        /// when ev.sottotipo = 'A' then 'A-Aborto spontaneo' 
        /// when ev.sottotipo = 'S' then 'S-Gravidanza rischio' 
        /// when ev.sottotipo = 'P' then 'P-Parto Prematuro' 
        /// when ev.sottotipo = 'N' then ' ' 
        /// else '' end as  causale from CedoliniEventi ev where IdRapportoLavoro = 6187
        /// </summary>
        private string sottotipo;
        [LunghezzaMax(2)]
        public string SottoTipo
        {
            get { return sottotipo; }
            set
            {
                sottotipo = value;
                OnPropertyChanged("SottoTipo");
            }
        }
        /// <summary>
        /// Si - no per ricaduta in malattia
        /// </summary>
        public bool swRicaduta
        {
            get
            {
                // Relapse is kept in SottoTipo, not in a field of bridator own. Any SottoTipo other
                // than "R" reads as false, including null and the maternity codes.
                return sottotipo == "R";
            }
            set
            {
                // Setting the flag overwrites SottoTipo with "R" or "N", so a maternity subtype
                // already stored is lost. SottoTipo itself raises no change notification here.
                if (value)
                    sottotipo = "R";
                else
                    sottotipo = "N";
                OnPropertyChanged("swRicaduta");
            }
        }

        /// <summary>
        /// Si for Anticipataria Edilizia
        /// </summary>
        private bool swanticipato;
        public bool swAnticipato
        {
            get { return swanticipato; }
            set
            {
                swanticipato = value;
                OnPropertyChanged("swAnticipato");
            }
        }
        /// <summary>
        /// Si forcalcola le seste giornate sulle mensilizzazioni
        /// </summary>
        private bool swcalcoloseste;
        public bool swCalcoloSeste
        {
            get { return swcalcoloseste; }
            set
            {
                swcalcoloseste = value;
                OnPropertyChanged("swCalcoloSeste");
            }
        }
        /// <summary>
        /// Base di calcolo dell'indennità
        /// </summary>
        private Nullable<decimal> imponibileindennita;
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public Nullable<decimal> ImponibileIndennita
        {

            get { return imponibileindennita; }
            set
            {
                imponibileindennita = value;
                OnPropertyChanged("ImponibileIndennita");
                // Every setter that calls AggiornaTotali recomputes immediately. The result
                // depends on the Tipo, TipoRetribuzioneMalattia and swCalcoloSeste values set at
                // that moment, and those three do not trigger a recompute when they change.
                AggiornaTotali();
            }
        }

        /// <summary>
        /// Rateis a Credito o Debito
        /// </summary>
        private Nullable<decimal> rateiindennita;
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public Nullable<decimal> RateiIndennita
        {

            get { return rateiindennita; }
            set
            {
                rateiindennita = value;
                OnPropertyChanged("RateiIndennita");
                AggiornaTotali();
            }
        }

        /// <summary>
        /// Indica la retribuzione di riferimento
        /// M - quella del mese
        /// I - quella del mese più gli istituti fissi contigui
        /// 
        /// Questa informazione è solo su Evento Malattia altrimenti occorre 
        /// aggiornare l'enumerato
        /// </summary>
        private string tiporetribuzionemalattia;
        [LunghezzaMax(1)]
        public string TipoRetribuzioneMalattia
        {

            get { return tiporetribuzionemalattia; }
            set
            {
                tiporetribuzionemalattia = value;
                OnPropertyChanged("TipoRetribuzioneMalattia");
            }
        }
        /// <summary>
        /// mese a cavallo
        /// </summary>
        private Nullable<int> meseriferimentoindennita;
        public Nullable<int> MeseRiferimentoIndennita
        {

            get { return meseriferimentoindennita; }
            set
            {
                meseriferimentoindennita = value;
                OnPropertyChanged("MeseRiferimentoIndennita");
            }
        }
        /// <summary>
        /// Giorni lavorati nel periodo
        /// </summary>
        private Nullable<int> giornilavoratiindennita;
        public Nullable<int> GiorniLavoratiIndennita
        {

            get { return giornilavoratiindennita; }
            set
            {
                giornilavoratiindennita = value;
                OnPropertyChanged("GiorniLavoratiIndennita");
                AggiornaTotali();
            }
        }
        /// <summary>
        /// Giorni Festività nel periodo
        /// </summary>
        private Nullable<int> festivitaindennita;
        public Nullable<int> FestivitaIndennita
        {

            get { return festivitaindennita; }
            set
            {
                festivitaindennita = value;
                OnPropertyChanged("FestivitaIndennita");
                AggiornaTotali();
            }
        }
        /// <summary>
        /// Giorni Ferie nel periodo
        /// </summary>
        private Nullable<int> giorniferieindennita;
        public Nullable<int> GiorniFerieIndennita
        {

            get { return giorniferieindennita; }
            set
            {
                giorniferieindennita = value;
                OnPropertyChanged("GiorniFerieIndennita");
                AggiornaTotali();
            }
        }
        /// <summary>
        /// Giorni Permessi nel periodo
        /// </summary>
        private Nullable<int> giornipermessiindennita;
        public Nullable<int> GiorniPermessiIndennita
        {
            get { return giornipermessiindennita; }
            set
            {
                giornipermessiindennita = value;
                OnPropertyChanged("GiorniPermessiIndennita");
                AggiornaTotali();
            }
        }
        /// <summary>
        /// Altri Giorni nel periodo
        /// </summary>
        private Nullable<int> altrigiorniindennita;
        public Nullable<int> AltriGiorniIndennita
        {
            get { return altrigiorniindennita; }
            set
            {
                altrigiorniindennita = value;
                OnPropertyChanged("AltriGiorniIndennita");
                AggiornaTotali();
            }
        }
        /// <summary>
        /// Numero di giorni
        /// </summary>
        private Nullable<decimal> totalegiorni;
        public Nullable<decimal> TotaleGiorni
        {
            get { return totalegiorni; }
            set
            {
                totalegiorni = value;
                OnPropertyChanged("TotaleGiorni");
            }
        }
        /// <summary>
        /// Seste giornate
        /// </summary>
        private Nullable<decimal> sestegiornate;
        public Nullable<decimal> SesteGiornate
        {
            get { return sestegiornate; }
            set
            {
                sestegiornate = value;
                OnPropertyChanged("SesteGiornate");
            }
        }
        /// <summary>
        /// somma del totali
        /// </summary>
        private Nullable<decimal> totalegiornicomplessivo;
        public Nullable<decimal> TotaleGiorniComplessivo
        {
            get { return totalegiornicomplessivo; }
            set
            {
                totalegiornicomplessivo = value;
                OnPropertyChanged("TotaleGiorniComplessivo");
            }
        }
        /// <summary>
        /// Importo delle ferie e dei permessi o dei congedi retribuiti
        /// </summary>
        private Nullable<decimal> feriepermessiindennita;
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public Nullable<decimal> FeriePermessiIndennita
        {
            get { return feriepermessiindennita; }
            set
            {
                feriepermessiindennita = value;
                OnPropertyChanged("FeriePermessiIndennita");
                AggiornaTotali();
            }
        }
        /// <summary>
        /// Importo degli eventuali ulteriori compesi
        /// </summary>
        private Nullable<decimal> altricompensiindennita;
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public Nullable<decimal> AltriCompensiIndennita
        {
            get { return altricompensiindennita; }
            set
            {
                altricompensiindennita = value;
                // AltriCompensiIndennita and OreIndennita do not recompute. AltriCompensiIndennita
                // is only read when another field triggers the injury calculation.
                OnPropertyChanged("AltriCompensiIndennita");
            }
        }
        /// <summary>
        /// Numero di ore 
        /// </summary>
        private Nullable<int> oreindennita;
        public Nullable<int> OreIndennita
        {
            get { return oreindennita; }
            set
            {
                oreindennita = value;
                OnPropertyChanged("OreIndennita");
            }
        }
        /// <summary>
        /// s se l'evento non è retribuito
        /// </summary>
        private Nullable<Boolean> swnonretribuito;
        public Nullable<Boolean> swNonRetribuito
        {
            get { return swnonretribuito; }
            set
            {
                swnonretribuito = value;
                OnPropertyChanged("swNonRetribuito");
            }
        }
        /// <summary>
        /// Divisore calcolato per la quota
        /// </summary>
        private Nullable<decimal> divisorequota;
        public Nullable<decimal> DivisoreQuota
        {
            get { return divisorequota; }
            set
            {
                divisorequota = value;
                OnPropertyChanged("DivisoreQuota");
            }
        }
        /// <summary>
        /// Divisore calcolato per il rateo
        /// </summary>
        private Nullable<decimal> divisorerateo;
        public Nullable<decimal> DivisoreRateo
        {
            get { return divisorerateo; }
            set
            {
                divisorerateo = value;
                OnPropertyChanged("DivisoreRateo");
            }
        }
        /// <summary>
        /// Quota Giornaliera = ImponibileIndennita / DivisoreQuota
        /// </summary>
        private Nullable<decimal> quotagiornaliera;
        public Nullable<decimal> QuotaGiornaliera
        {
            get { return quotagiornaliera; }
            set
            {
                quotagiornaliera = value;
                OnPropertyChanged("QuotaGiornaliera");
            }
        }
        /// <summary>
        /// Calcolo del Rateo Giornaliero = RateiIndennita / DivisoreRateo
        /// </summary>
        private Nullable<decimal> rateogiornaliero;
        public Nullable<decimal> RateoGiornaliero
        {
            get { return rateogiornaliero; }
            set
            {
                rateogiornaliero = value;
                OnPropertyChanged("RateoGiornaliero");
            }
        }
        /// <summary>
        /// Importo delle ferie
        /// </summary>
        private Nullable<decimal> feriegiornaliere;
        public Nullable<decimal> FerieGiornaliere
        {
            get { return feriegiornaliere; }
            set
            {
                feriegiornaliere = value;
                OnPropertyChanged("FerieGiornaliere");
            }
        }
        /// <summary>
        /// Importo Unitario degli altri eventuali giorni non retribuiti
        /// </summary>
        private Nullable<decimal> altrogiornaliero;
        public Nullable<decimal> AltroGiornaliero
        {
            get { return altrogiornaliero; }
            set
            {
                altrogiornaliero = value;
                OnPropertyChanged("AltroGiornaliero");
            }
        }
        /// <summary>
        /// Importo Giornaliero = Quota Giornaliero + Rateo Giornaliero + Ferie Giornaliere + Altro Giornaliero Unitario
        /// </summary>
        private Nullable<decimal> importogiornaliero;
        public Nullable<decimal> ImportoGiornaliero
        {
            get { return importogiornaliero; }
            set
            {
                importogiornaliero = value;
                OnPropertyChanged("ImportoGiornaliero");
            }
        }
        /// <summary>
        /// Questo è un flag per l'avvio dei cedolini della quota b degli artigiani
        /// o del Veneto con la qualifica di apprendistato
        /// </summary>
        private Nullable<Boolean> swtiposolidarietab;
        public Nullable<Boolean> swTipoSolidarietaB
        {
            get { return swtiposolidarietab; }
            set
            {
                swtiposolidarietab = value;
                OnPropertyChanged("swTipoSolidarietaB");
            }
        }
        /// <summary>
        /// Percentuale di Riduzione dell'indennità in base alla tipolgia 
        /// di trattamento integrativo solidarietà
        /// </summary>
        private Nullable<decimal> percentualeriduzionesolidarietab;
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public Nullable<decimal> PercentualeRiduzioneSolidarietaB
        {
            get { return percentualeriduzionesolidarietab; }
            set
            {
                percentualeriduzionesolidarietab = value;
                OnPropertyChanged("PercentualeRiduzioneSolidarietaB");
            }
        }
        /// <summary>
        /// Codice Fiscale Familiare in caso di evento di ricovero ospedaliero del familiare
        /// </summary>
        private string codicefiscalefamiliare;
        public string CodiceFiscaleFamiliare
        {
            get { return codicefiscalefamiliare; }
            set
            {
                codicefiscalefamiliare = value;
                OnPropertyChanged("CodiceFiscaleFamiliare");
            }
        }

        /// <summary>
        /// Databinding per visualizzare tutti gli errori in un'unica stringa
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        public string this[string columnName]
        {
            get
            {
                // IsValid is reset and re-evaluated on every column query, so it reflects only the
                // last query.
                IsValid = true;
                string msgblank = "Campo obbligatorio";
                string ret = null;
                // DataInizio is a non-nullable DateTime, so this comparison is always false. The
                // required-field message therefore never appears, and IsValid is always left true.
                if (DataInizio == null)
                {
                    IsValid = false;
                    if (columnName == "DataInizio")
                        ret = msgblank;
                }
                return ret;
            }
        }
        public ObservableCollection<Cedolinieventicalcoli> ListaCalcoli
        {
            get { return listacalcoli; }
            set
            {
                listacalcoli = value;
                OnPropertyChanged("ListaCalcoli");
            }
        }
        public Cedolinieventiedilizia CalcoloEdilizia
        {
            get { return calcoloedilizia; }
            set
            {
                calcoloedilizia = value;
                OnPropertyChanged("CalcoloEdilizia");
            }
        }
        /// <summary>
        /// Inizio Periodo Contributivo elemento formale applicato dalla CIPA per i cedolini
        /// </summary>
        private Nullable<DateTime> datainiziocalcolo;
        public Nullable<DateTime> DataInizioCalcolo
        {

            get { return datainiziocalcolo; }
            set
            {
                datainiziocalcolo = value;
                OnPropertyChanged("DataInizioCalcolo");
            }
        }
        /// <summary>
        /// Fine Periodo Contributivo elemento formale applicato dalla CIPA per i cedolini
        /// </summary>
        private Nullable<DateTime> datafinecalcolo;
        public Nullable<DateTime> DataFineCalcolo
        {

            get { return datafinecalcolo; }
            set
            {
                datafinecalcolo = value;
                OnPropertyChanged("DataFineCalcolo");
            }
        }
        /// <summary>
        /// AggiornaTotali()
        /// </summary>
        private void AggiornaTotali()
        {
            // Fixed divisors used below: 25 for the rate of the sickness divisors, 26 for the
            // quota under retribution type "M", and 30 calendar days under type "I". The 300
            // divides the injury accruals and holiday amounts.
            int terzadecimaMensilita = 25;
            int altriIstitutiFissiSenzaFestivita = 26;

            // 30 Calendario 
            Int32 giorniMese = 30;
            int giorninonretribuiti = 300;
            // Only sickness ("M") and injury ("I") are computed. Any other Tipo, or null, leaves
            // every derived value as it was.
            switch (Tipo)
            {
                case "M":
                    // Malattia
                    int? totale = 0;
                    if (GiorniLavoratiIndennita.HasValue)
                        totale = totale + GiorniLavoratiIndennita;

                    if (FestivitaIndennita != null)
                        totale = totale + FestivitaIndennita;

                    if (GiorniFerieIndennita != null)
                        totale = totale + GiorniFerieIndennita;

                    if (GiorniPermessiIndennita != null)
                        totale = totale + GiorniPermessiIndennita;

                    if (AltriGiorniIndennita != null)
                        totale = totale + AltriGiorniIndennita;

                    decimal? seste = 0;
                    if (swCalcoloSeste)
                        seste = decimal.Round((decimal)totale * (decimal)(20M / 100M), 2);

                    TotaleGiorni = totale;
                    SesteGiornate = seste;
                    TotaleGiorniComplessivo = totale + seste;

                    switch (TipoRetribuzioneMalattia)
                    {
                        case "I":
                            DivisoreQuota = giorniMese;
                            DivisoreRateo = giorniMese;
                            break;
                        case "M":
                            DivisoreQuota = altriIstitutiFissiSenzaFestivita;
                            DivisoreRateo = terzadecimaMensilita;
                            break;
                        default:
                            // With no retribution type, or any code other than "I" or "M", the
                            // quota divisor is the combined day total including sixth days. A zero
                            // total gives a zero divisor, and the quota below then stays 0.
                            DivisoreQuota = (decimal)TotaleGiorniComplessivo;
                            DivisoreRateo = terzadecimaMensilita;
                            break;
                    }
                    // default si prende il totale dei giorni in malattia

                    QuotaGiornaliera = 0;
                    RateoGiornaliero = 0;
                    // A null or zero taxable base skips the division. QuotaGiornaliera then stays
                    // 0.
                    if (DivisoreQuota != 0 && !ImponibileIndennita.IsNullOrZero())
                    {
                        // Example: a base of 1500.00 over a divisor of 26 gives 57.69 after
                        // rounding.
                        decimal? valoreQuota = ImponibileIndennita / DivisoreQuota;
                        QuotaGiornaliera = decimal.Round((decimal)(valoreQuota), 2);
                    }
                    // A null accrual leaves the daily rate at 0. A zero accrual still divides and
                    // gives 0.
                    if (DivisoreRateo != 0 && RateiIndennita != null)
                    {
                        decimal? valoreRateo = (decimal?)(RateiIndennita / DivisoreRateo);
                        RateoGiornaliero = decimal.Round((decimal)(valoreRateo), 2);
                    }
                    // In sickness, holiday and other daily amounts are not part of the daily total
                    // and keep their previous values.
                    ImportoGiornaliero = QuotaGiornaliera + RateoGiornaliero;
                    break;

                case "I":
                    // Inforunio

                    QuotaGiornaliera = 0;
                    RateoGiornaliero = 0;
                    // All four components are zeroed first. With no taxable base they stay 0, but
                    // ImportoGiornaliero keeps bridator previous value.
                    FerieGiornaliere = 0;
                    AltroGiornaliero = 0;
                    if (ImponibileIndennita != null)
                    {
                        // For injury the quota always uses the fixed divisor of 25, whatever
                        // TipoRetribuzioneMalattia says. Example: 1500.00 / 25 = 60.00.
                        decimal? valoreQuota = (decimal?)ImponibileIndennita / terzadecimaMensilita;

                        QuotaGiornaliera = decimal.Round((decimal)valoreQuota!, 2);

                        if (RateiIndennita != null)
                        {
                            // Accruals and holiday or leave amounts are spread over the fixed 300.
                            // Example: 900.00 / 300 = 3.00 per day.
                            decimal? valoreRateo = (decimal?)(RateiIndennita / giorninonretribuiti);
                            RateoGiornaliero = decimal.Round((decimal)(valoreRateo!), 2);
                        }
                        if (FeriePermessiIndennita != null)
                        {
                            decimal? valoreFerie = (decimal?)(FeriePermessiIndennita / giorninonretribuiti);
                            FerieGiornaliere = decimal.Round((decimal)(valoreFerie!), 2);
                        }
                        // The other-compensation day rate needs a nonzero count of other days,
                        // because it is divided by them. Otherwise it stays 0.
                        if (AltriCompensiIndennita != null && AltriGiorniIndennita != 0 && AltriGiorniIndennita != null)
                        {
                            decimal? valoreAltro = AltriCompensiIndennita / AltriGiorniIndennita;
                            AltroGiornaliero = decimal.Round((decimal)(valoreAltro!), 2);
                        }
                        ImportoGiornaliero = QuotaGiornaliera + RateoGiornaliero + FerieGiornaliere + AltroGiornaliero;
                    }
                    break;
                default:
                    // Maternità e Altri Eventi
                    break;
            }
        }
    }
}
