/*
 * Observable data model for one employee's TFR history. Datistorico holds the record as a whole: a
 * description, a date range, a fixed-term flag, a part-time percentage, one Datianno row per
 * calendar year, and the DatiCalcolo result. Datianno holds one year's amounts, month counts and
 * running total. Every setter stores the value and then raises OnPropertyChanged with the
 * property's name, so that bound views refresh. UCTfrStorico fills the rows year by year, and
 * TfrStoricoVVM reads them to produce the figures in Calcolo.
 */
using System;
using System.Collections.ObjectModel;
using Libreria;

namespace TfrStorico.Model
{
    /// <summary>
    /// The constructor creates an empty ListaAnni and a fresh Calcolo, so a new record starts with
    /// both non-null.
    /// </summary>
    public class Datistorico : ZENRELORModel
    {
        private String descrizione;

        public String Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; base.OnPropertyChanged("Descrizione"); }
        }

        private System.DateTime datainizio;

        public System.DateTime DataInizio
        {
            get { return datainizio; }
            set { datainizio = value; base.OnPropertyChanged("DataInizio"); }
        }

        private System.DateTime datafine;

        public System.DateTime DataFine
        {
            get { return datafine; }
            set { datafine = value; base.OnPropertyChanged("DataFine"); }
        }

        private Boolean swtempodeterminato;

        public Boolean swTempoDeterminato
        {
            get { return swtempodeterminato; }
            set { swtempodeterminato = value; base.OnPropertyChanged("swTempoDeterminato"); }
        }

        private Int32 percentualept;

        /// <summary>
        /// Zero means full time. Any other value scales each row's MesiUtili by PercentualePT/100
        /// when UCTfrStorico builds the year list.
        /// </summary>
        public Int32 PercentualePT
        {
            get { return percentualept; }
            set { percentualept = value; base.OnPropertyChanged("PercentualePT"); }
        }

        private ObservableCollection<Datianno> listaanni;

        /// <summary>
        /// UCTfrStorico replaces this collection as a whole when the year span changes. The setter
        /// raises ListaAnni, so bindings switch to the new list, and later Add calls are reported
        /// through the collection's own change events.
        /// </summary>
        public ObservableCollection<Datianno> ListaAnni
        {
            get { return listaanni; }
            set { listaanni = value; base.OnPropertyChanged("ListaAnni"); }
        }

        private DatiCalcolo calcolo;

        /// <summary>
        /// TfrStoricoVVM.CalcoloTfr replaces this with a new DatiCalcolo on every run and then
        /// fills it.
        /// </summary>
        public DatiCalcolo Calcolo
        {
            get { return calcolo; }
            set { calcolo = value; base.OnPropertyChanged("Calcolo"); }
        }

        public Datistorico()
        {
            ListaAnni = new ObservableCollection<Datianno>();
            Calcolo = new DatiCalcolo();
        }
    }

    /// <summary>
    /// Rows must be in year order inside ListaAnni, because revaluation and Progressivo for a year
    /// are read from the row just before it.
    /// </summary>
    public class Datianno : ZENRELORModel
    {
        private Int32 anno;

        public Int32 Anno
        {
            get { return anno; }
            set { anno = value; base.OnPropertyChanged("Anno"); }
        }

        private Decimal imponibiletfr;

        public Decimal ImponibileTFR
        {
            get { return imponibiletfr; }
            set { imponibiletfr = value; base.OnPropertyChanged("ImponibileTFR"); }
        }

        private Decimal quotatfr;

        public Decimal QuotaTFR
        {
            get { return quotatfr; }
            set { quotatfr = value; base.OnPropertyChanged("QuotaTFR"); }
        }

        private Decimal rivalutazione;

        public Decimal Rivalutazione
        {
            get { return rivalutazione; }
            set { rivalutazione = value; base.OnPropertyChanged("Rivalutazione"); }
        }

        private Decimal imponibilectr;

        public Decimal ImponibileCtr
        {
            get { return imponibilectr; }
            set { imponibilectr = value; base.OnPropertyChanged("ImponibileCtr"); }
        }

        private Decimal contributoivs;

        public Decimal ContributoIvs
        {
            get { return contributoivs; }
            set { contributoivs = value; base.OnPropertyChanged("ContributoIvs"); }
        }

        private Decimal anticipi;

        public Decimal Anticipi
        {
            get { return anticipi; }
            set { anticipi = value; base.OnPropertyChanged("Anticipi"); }
        }

        private Decimal ritenuteanticipi;

        public Decimal RitenuteAnticipi
        {
            get { return ritenuteanticipi; }
            set { ritenuteanticipi = value; base.OnPropertyChanged("RitenuteAnticipi"); }
        }

        /// <summary>
        /// Running total for the year: the previous row's Progressivo plus QuotaTFR and
        /// Rivalutazione, minus ContributoIvs and Anticipi. The first year starts from zero.
        /// </summary>
        private Decimal progressivo;

        public Decimal Progressivo
        {
            get { return progressivo; }
            set { progressivo = value; base.OnPropertyChanged("Progressivo"); }
        }

        private Decimal mesiutili;

        /// <summary>
        /// Months in the year after part-time scaling, possibly fractional. For example, 12 months
        /// at 50% gives 6.
        /// </summary>
        public Decimal MesiUtili
        {
            get { return mesiutili; }
            set { mesiutili = value; base.OnPropertyChanged("MesiUtili"); }
        }

        private Int32 mesi;

        /// <summary>
        /// Whole months worked in the year, before any part-time scaling.
        /// </summary>
        public Int32 Mesi
        {
            get { return mesi; }
            set { mesi = value; base.OnPropertyChanged("Mesi"); }
        }
    }
}
