/*
 * Represents one row of a printed statistics report, with identifier and description pairs, a
 * quantity, prices and several counters. Most properties are stored fields whose setters call
 * OnPropertyChanged. Totale, TotaleCosto and PercentualeFC instead recompute on every read from
 * Quantita, Prezzo and PrezzoCosto, and PercentualeFC is built on the other two. Setting Quantita,
 * Prezzo or PrezzoCosto notifies only that property's name, not the computed ones. The three
 * Produzione values are auto-properties that make no notification call at all.
 */
using Libreria;
namespace GestionePuntiAddebitoStatistiche.Model
{
    public class GestionePuntiAddebitoStatisticheStampa : ZENRELORModel
    {
        public int IdReparto
        {
            get => idreparto;
            set
            {
                idreparto = value;
                OnPropertyChanged("IdReparto");
            }
        }
        public DateTime DataRegistrazione
        {
            get => dataregistrazione;
            set
            {
                dataregistrazione = value;
                OnPropertyChanged("DataRegistrazione");
            }
        }
        public int NumeroComanda
        {
            get => numerocomanda;
            set
            {
                numerocomanda = value;
                OnPropertyChanged("NumeroComanda");
            }
        }
        public string DescrizioneReparto
        {
            get => descrizionereparto;
            set
            {
                descrizionereparto = value;
                OnPropertyChanged("DescrizioneReparto");
            }
        }
        public int IdGruppoMerceologico
        {
            get => idgruppomerceologico;
            set
            {
                idgruppomerceologico = value;
                OnPropertyChanged("IdGruppoMerceologico");
            }
        }
        public string DescrizioneGruppoMerceologico
        {
            get => descrizionegruppomerceologico;
            set
            {
                descrizionegruppomerceologico = value;
                OnPropertyChanged("DescrizioneGruppoMerceologico");
            }
        }
        public int IdServizio
        {
            get => idservizio;
            set
            {
                idservizio = value;
                OnPropertyChanged("IdServizio");
            }
        }
        public string CodiceServizio
        {
            get => codiceservizio;
            set
            {
                codiceservizio = value;
                OnPropertyChanged("CodiceServizio");
            }
        }
        public string DescrizioneServizio
        {
            get => descrizioneservizio;
            set
            {
                descrizioneservizio = value;
                OnPropertyChanged("DescrizioneServizio");
            }
        }
        public decimal Quantita
        {
            get => quantita;
            set
            {
                quantita = value;
                OnPropertyChanged("Quantita");
            }
        }
        public decimal Prezzo
        {
            get => prezzo;
            set
            {
                prezzo = value;
                OnPropertyChanged("Prezzo");
            }
        }
        /// <summary>
        /// Computed on every read: the getter starts from a fresh zero, writes the result into the
        /// backing field and returns it, so a value stored through the setter is replaced the next
        /// time the getter runs.
        /// </summary>
        public decimal Totale
        {
            get
            {
                totale = new decimal();
                // When IsNullOrZero reports neither Quantita nor Prezzo, the result is their
                // product; for example, Quantita 2 and Prezzo 3.50 give 7.00. Otherwise the getter
                // returns 0.
                if (!FunzioniNumeriche.IsNullOrZero(Quantita) && !FunzioniNumeriche.IsNullOrZero(Prezzo))
                    totale = (decimal)Quantita * (decimal)Prezzo;
                return totale;
            }
            set
            {
                totale = value;
                OnPropertyChanged("Totale");
            }
        }
        public decimal TotaleCosto
        {
            get
            {
                totalecosto = new decimal();
                // PrezzoCosto is decimal?, and the explicit cast below throws
                // InvalidOperationException on null; the multiplication runs only after the
                // IsNullOrZero check on PrezzoCosto. For example, Quantita 2 and PrezzoCosto 1.25
                // give 2.50.
                if (!FunzioniNumeriche.IsNullOrZero(Quantita) && !FunzioniNumeriche.IsNullOrZero(PrezzoCosto))
                    totalecosto = Quantita * (decimal)PrezzoCosto;
                return totalecosto;
            }
            set
            {
                totale = value;
                OnPropertyChanged("TotaleCosto");
            }
        }
        /// <summary>
        /// TotaleCosto as a percentage of Totale; for example, 2.50 against 10.00 gives 25. Reading
        /// it runs both of those getters, and each recomputes and overwrites its own backing field.
        /// </summary>
        public decimal PercentualeFC
        {
            get
            {
                percentualefc = new decimal();
                // Decimal division by zero throws DivideByZeroException, and the division runs
                // only after the IsNullOrZero check on Totale; otherwise 0 is returned. Nothing is
                // rounded, so TotaleCosto 1 and Totale 3 give 33.33… to full decimal precision.
                if (!FunzioniNumeriche.IsNullOrZero(TotaleCosto) && !FunzioniNumeriche.IsNullOrZero(Totale))
                    percentualefc = TotaleCosto * 100 / Totale;
                return percentualefc;
            }
            set
            {
                percentualefc = value;
                OnPropertyChanged("PercentualeFC");
            }
        }
        public int TotaliBB
        {
            get => totalibb;
            set
            {
                totalibb = value;
                OnPropertyChanged("TotaliBB");
            }
        }
        /// <summary>
        /// Auto-property: unlike TotaliBB it calls no OnPropertyChanged and has no backing field
        /// among the ones declared below.
        /// </summary>
        public decimal TotaliBBProduzione
        {
            get;
            set;
        }
        public int TotaliHB
        {
            get => totalihb;
            set
            {
                totalihb = value;
                OnPropertyChanged("TotaliHB");
            }
        }
        /// <summary>
        /// Auto-property like TotaliBBProduzione, so assigning it makes no notification call.
        /// </summary>
        public decimal TotaliHBProduzione
        {
            get;
            set;
        }
        public int TotaliPassanti
        {
            get => totalipassanti;
            set
            {
                totalipassanti = value;
                OnPropertyChanged("TotaliPassanti");
            }
        }
        /// <summary>
        /// Auto-property as well, with no notification call on assignment.
        /// </summary>
        public decimal TotaliPassantiProduzione
        {
            get;
            set;
        }
        public int TotaliPassantiFp
        {
            get => totalipassantifp;
            set
            {
                totalipassantifp = value;
                OnPropertyChanged("TotaliPassantiFp");
            }
        }
        /// <summary>
        /// Nullable, so a row can carry no value, and the setter stores null as it is.
        /// </summary>
        public int? IdPrenotazioniComponenti
        {
            get => idprenotazionicomponenti;
            set
            {
                idprenotazionicomponenti = value;
                OnPropertyChanged("IdPrenotazioniComponenti");
            }
        }
        /// <summary>
        /// Nullable, unlike Prezzo; TotaleCosto multiplies by it only after its IsNullOrZero check.
        /// </summary>
        public decimal? PrezzoCosto
        {
            get => prezzocosto;
            set
            {
                prezzocosto = value;
                OnPropertyChanged("PrezzoCosto");
            }
        }

        /// <summary>
        /// totale, totalecosto and percentualefc are overwritten whenever their properties are
        /// read. The others are plain storage that starts at type defaults: 0, null or
        /// DateTime.MinValue.
        /// </summary>
        int idreparto;
        DateTime dataregistrazione;
        int numerocomanda;
        string descrizionereparto;
        int idgruppomerceologico;
        string descrizionegruppomerceologico;
        int idservizio;
        string codiceservizio;
        string descrizioneservizio;
        decimal quantita;
        decimal prezzo;
        decimal totale;
        decimal totalecosto;
        decimal percentualefc;
        int totalibb;
        int totalihb;
        int totalipassanti;
        int totalipassantifp;
        int? idprenotazionicomponenti;
        decimal? prezzocosto;
    }
}
