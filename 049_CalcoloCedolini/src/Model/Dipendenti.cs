using System;
using System.Collections.ObjectModel;
using GestioneAnagrafica.Model;
using Libreria;
using LibreriaPaghe.CalcolaMinimi.Model;

namespace CalcoloCedolini.Model
{
    /// <summary>
    /// Classe dipendente
    /// </summary>
    public class Dipendenti : ZENRELORModel
    {
        /// <summary>
        /// Id rapporto lavoro esteso
        /// </summary>
        public int IdRapportolavoroVarianti
        {
            get;
            set;
        }
        /// <summary>
        /// Nome del dipendente
        /// </summary>
        public string Nome
        {
            get;
            set;
        }
        /// <summary>
        /// Codice fiscale del dipendente
        /// </summary>
        public string CodiceFiscale
        {
            get;
            set;
        }
        /// <summary>
        /// Numero di matricola del dipendente
        /// </summary>
        public int Matricola
        {
            get;
            set;
        }

        /// <summary>
        /// Only Contratto, DataLicenziamento, DataTerminePrevista, NotaWeb and AliquotaIrpefForzata
        /// raise OnPropertyChanged; the auto-properties change silently, so a binding to them does
        /// not refresh when they are reassigned.
        /// </summary>
        Contratti contratto;
        /// <summary>
        /// Contratto del dipendente
        /// </summary>
        public Contratti Contratto
        {
            get
            {
                return contratto;
            }

            set
            {
                contratto = value;
                // Notification is raised after the field is stored, so a listener reading
                // Contratto in the handler sees the new value.
                OnPropertyChanged(nameof(Contratto));
            }
        }

        /// <summary>
        /// Qualifica del dipendente
        /// </summary>
        public Qualifiche Qualifica
        {
            get;
            set;
        }
        /// <summary>
        /// Data di nascita del dipendente
        /// </summary>
        public DateTime? DataNascita
        {
            get;
            set;
        }
        /// <summary>
        /// Data di assunzione del dipendente
        /// </summary>
        public DateTime DataAssunzione
        {
            get;
            set;
        }

        /// <summary>
        /// The cessation date is nullable: null means the employment relationship is still open.
        /// </summary>
        DateTime? datalicenziamento;
        /// <summary>
        /// Data di cessazione del dipendente
        /// </summary>
        public DateTime? DataLicenziamento
        {
            get
            {
                return datalicenziamento;
            }
            set
            {
                datalicenziamento = value;
                OnPropertyChanged(nameof(DataLicenziamento));
            }
        }
        /// <summary>
        /// Livello di inquadramento del dipendente
        /// </summary>
        public string Livello
        {
            get;
            set;
        }
        /// <summary>
        /// Centro di costo del dipendente
        /// </summary>
        public string DescrizioneCentroCosto
        {
            get;
            set;
        }

        /// <summary>
        /// Id rapporto di lavoro
        /// </summary>
        public int IdRapportoLavoro
        {
            get;
            set;
        }

        public Anagrafica Anagrafica
        {
            get;
            set;
        }

        /// <summary>
        /// Rapporto di lavoro
        /// </summary>
        public Rapportilavoro RapportoLavoro
        {
            get;
            set;
        }

        /// <summary>
        /// Holds the extended employment-relationship record whose key is IdRapportolavoroVarianti.
        /// </summary>
        public Rapportilavorovarianti Rapportolavorovarianti { get; set; }
        /// <summary>
        /// Elenco degli elementi retributivi del dipendente
        /// </summary>
        public ObservableCollection<Rapportipelrelixlementiretributivi> ListaElementiretributivi
        {
            get;
            set;
        }
        /// <summary>
        /// Elenco dei precedenti del dipendente
        /// </summary>
        public ObservableCollection<Rapportilavoroprecedenti> ListaRapportiprecedenti
        {
            get;
            set;
        }
        /// <summary>
        /// Elenco dei rapporti con gli enti pubblici del dipendente
        /// </summary>
        public ObservableCollection<Rapportipelrelixnti> ListaEnti
        {
            get;
            set;
        }

        /// <summary>
        /// Dati annuali in Italia
        /// </summary>
        public Rapportilavorodatiannuali Datiannuali
        {
            // Datiannuali and DatiannualiEstero share one type; which one is read decides whether
            // the domestic or the foreign yearly figures are used.
            get;
            set;
        }
        /// <summary>
        /// Dati annuali ad uso estero
        /// </summary>
        public Rapportilavorodatiannuali DatiannualiEstero { get; set; }

        /// <summary>
        /// Elenco cedolini del dipendente
        /// </summary>
        public ObservableCollection<Cedolinieventi> ListaCedolinieventi
        {
            get;
            set;
        }
        /// <summary>
        /// Elenco ratei del dipendente
        /// </summary>
        public ObservableCollection<Rapportilavororatei> ListaRatei
        {
            get;
            set;
        }

        /// <summary>
        /// Elenco acconti del dipendente
        /// </summary>
        public ObservableCollection<Acconticedolini> ListaAcconti
        {
            get;
            set;
        }

        /// <summary>
        /// Minimo contrattuale aggiornato al mese in esame
        /// </summary>
        public Minimi Minimi
        {
            // Minimi holds the contractual minimum for the month being processed, while MinimiMP
            // holds it as of the last day of the previous year, so the two can differ when the
            // minimum changed during the year.
            get;
            set;
        }
        /// <summary>
        /// Minimo contrattuale aggiornato al mese dell'ultimo giorno anno precedente
        /// </summary>
        public Minimi MinimiMP
        {
            get;
            set;
        }

        /// <summary>
        /// Ore retribuibili del mese
        /// </summary>
        public decimal OreRetribuibiliMese
        {
            get;
            set;
        }
        /// <summary>
        /// Giorni retribuibili del mese
        /// </summary>
        public decimal GiorniRetribuibiliMese
        {
            get;
            set;
        }
        /// <summary>
        /// Giorni lavorabili del mese
        /// </summary>
        public decimal GiorniLavorabiliMese
        {
            get;
            set;
        }
        /// <summary>
        /// Coefficiente di mensilizzazione
        /// </summary>
        public decimal CoefficienteMensilizzazioneGiorni
        {
            // The days and hours coefficients are stored separately, so a day-based and an
            // hour-based conversion can use different factors for the same employee.
            get;
            set;
        }
        /// <summary>
        /// Coefficiente di mensilizzazione ore
        /// </summary>
        public decimal CoefficienteMensilizzazioneOre
        {
            get;
            set;
        }
        /// <summary>
        /// Ore settimanali nel CCNL
        /// </summary>
        public decimal OreContrattuali
        {
            get;
            set;
        }
        /// <summary>
        /// Ore settimanali
        /// </summary>
        public decimal OreSettimanali
        {
            get;
            set;
        }
        /// <summary>
        /// Ore giornaliere * giorni lavorabili settimanali
        /// </summary>
        public decimal OreSettimanaliEffettive
        {
            // This can differ from OreSettimanali when the daily hours times the weekly working
            // days do not match the declared weekly hours.
            get;
            set;
        }
        /// <summary>
        /// Coefficiente di cassa integrazione
        /// </summary>
        public decimal CoefficienteCig
        {
            get;
            set;
        }
        /// <summary>
        /// Coefficiente di cassa integrazione 60%
        /// </summary>
        public decimal CoefficienteCig60
        {
            get;
            set;
        }
        /// <summary>
        /// Coefficiente di cassa integrazione 70%
        /// </summary>
        public decimal CoefficienteCig70
        {
            get;
            set;
        }

        /// <summary>
        /// Percentuale di part time
        /// </summary>
        public decimal PercentualePartTime
        {
            get;
            set;
        }

        /// <summary>
        /// Ente previdenziale
        /// </summary>
        public Aziendeenti EntePrevidenziale
        {
            get;
            set;
        }
        /// <summary>
        /// Ente previdenziale edile
        /// </summary>
        public Aziendeenti EnteEdile
        {
            get;
            set;
        }
        /// <summary>
        /// Cassa edile
        /// </summary>
        public Casseedili CassaEdile
        {
            get;
            set;
        }

        /// <summary>
        /// Struttura per la stampa dati aggiuntivi
        /// </summary>
        public ObservableCollection<Vocipagaselezionivoci> Struttura
        {
            get;
            set;
        }
        /// <summary>
        /// Buffer di 200 decimali per contenere dati aggiuntivi
        /// </summary>
        public decimal[] Buffer
        {
            // The array always has 200 slots because the constructor allocates it; indexes outside
            // 0..199 throw IndexOutOfRangeException. Assigning a shorter array from outside
            // removes that guarantee.
            get;
            set;
        }
        /// <summary>
        /// Data di inizio del periodo di elaborazione
        /// </summary>
        public DateTime datainizio
        {
            // These lowercase properties bound the processing period; code that reads them expects
            // datainizio to be no later than datafine.
            get;
            set;
        }
        /// <summary>
        /// Data di fine del periodo di elaborazione
        /// </summary>
        public DateTime datafine
        {
            get;
            set;
        }

        /// <summary>
        /// Posizione Inail del dipendente
        /// </summary>
        public string PosizioneInail
        {
            get;
            set;
        }
        /// <summary>
        /// Tasso aziendale Inail
        /// </summary>
        public decimal TassoInail
        {
            get;
            set;
        }

        public ObservableCollection<Anagraficastorico> Domicili
        {
            get;
            set;
        }

        public Rapportilavoro730 Dati730 { get; set; }

        public Fondipensioneprofili ProfiloFondo { get; set; }
        /// <summary>
        /// Detrazioni di imposta 
        /// </summary>
        public decimal DetrazioneOneri { get; set; }

        public string TipoAlqApprendista { get; set; }
        public short RimborsoKm { get; set; }
        public decimal RimborsoSpese { get; set; }
        public bool swDeceduto { get; set; }

        public Dipendenti ()
        {
            // The buffer is allocated here so every new instance starts with 200 zeroed decimals
            // and never holds a null Buffer.
            Buffer = new decimal[200];
        }

        public bool swPresenze { get; set; }

        public byte? FAgricoliGiorniDmag { get; set; }
        public bool swPannelloPresenze { get; set; }
        public bool swAgricoloOTD { get; set; }

        public byte? TipoPresenze { get; set; }

        public Contrattiferie ContrattiFerie { get; set; }

        public Contrattiferie ContrattiPermessi { get; set; }

        /// <summary>
        /// The expected end date is nullable, with null meaning no planned end; it is kept apart
        /// from DataLicenziamento, which records the actual cessation.
        /// </summary>
        DateTime? datatermineprevista;

        public DateTime? DataTerminePrevista
        {
            get
            {
                return datatermineprevista;
            }

            set
            {
                datatermineprevista = value;
                OnPropertyChanged(nameof(DataTerminePrevista));
            }
        }

        public ObservableCollection<RapportiPelreLixxtraDate> RapportiPelreLixxtraDate { get; set; }

        public decimal? ImportoExtra { get; set; }
        public string Iban { get; set; }
        public string Calcolato { get; set; }
        public bool swDipendenteENPALS { get; set; }
        public bool swPercentualeParttimeVerticaleMisto { get; set; }
        public bool swMensilitaAggiuntiveSeparate { get; set; }

        string notaweb;

        public string NotaWeb
        {
            get
            {
                return notaweb;
            }

            set
            {
                notaweb = value;
                OnPropertyChanged(nameof(NotaWeb));
            }
        }

        /// <summary>
        /// A non-null value holds a forced IRPEF rate for this employee; null means no forced rate
        /// is stored.
        /// </summary>
        decimal? aliquotairpefforzata;

        public decimal? AliquotaIrpefForzata
        {
            get
            {
                return aliquotairpefforzata;
            }

            set
            {
                aliquotairpefforzata = value;
                OnPropertyChanged(nameof(AliquotaIrpefForzata));
            }
        }

        public bool swImportiAnf { get; set; }
        public string TipoLavoratoreStatisticoUniemens { get; set; }
    }
}
