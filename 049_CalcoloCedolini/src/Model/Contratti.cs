/*
 * Holds one contract as a bindable record. It carries identifiers and a description, a sector key
 * and object, a month count, hour and day divisors, weekly hours, and yearly allowances in hours
 * and in days. It also has several switches, a linked integration profile, and four collections of
 * pay items and surcharges. Scalar properties notify on assignment. Of the collections only
 * ListaVocipagaManuali does, so replacing any of the other three is not reported to bound views,
 * though an ObservableCollection still reports item changes made inside it.
 */
using Libreria;
using System.Collections.ObjectModel;

namespace CalcoloCedolini.Model
{
    /// <summary>
    /// Employment contract settings together with bridator pay item lists and surcharges.
    /// </summary>
    public class Contratti : ZENRELORModel
    {
        /// <summary>
        /// Id and Codice are separate integers, and nothing here ties the stored code to the key.
        /// </summary>
        private int id;
        private int codice;
        private string descrizione;
        /// <summary>
        /// IdSettore and Settore are stored independently. Setting the Settore object leaves
        /// IdSettore as it was, and the reverse holds too, so switching sector means setting both.
        /// </summary>
        private int idsettore;
        /// <summary>
        /// byte? caps the month count at 255, and null means not set.
        /// </summary>
        private byte? numeromensilita;
        /// <summary>
        /// DivisoreOrario allows three integer digits while the daily divisor allows two, so 150.00
        /// fits the first but the second stops at 99.99.
        /// </summary>
        private decimal? divisoreorario;
        private decimal? divisoregiornaliero;
        private decimal? oresettimanali;
        /// <summary>
        /// Allowances come in two units. Hours are short? whole numbers, while days are decimal?
        /// with two decimals, so 2.50 days can be stored but half an hour cannot.
        /// </summary>
        private short? oreferie;
        private short? oreexfestivita;
        private short? orepermessi;
        private decimal? giorniferie;
        private decimal? giorniexfestivita;
        private decimal? giornipermessi;
        /// <summary>
        /// The sw switches are nullable, so each has three states: true, false and unset.
        /// swEdilizia alone is a plain bool and reads false until set.
        /// </summary>
        private bool? swpermessimeseintero;
        private bool? swriproporzionamentoferie;
        private bool swedilizia;
        private bool? swautomatismoedilizia;
        /// <summary>
        /// TipoEdilizia carries a two-character LunghezzaMax attribute; the setter itself stores
        /// any string.
        /// </summary>
        private string tipoedilizia;
        private Integrazioni profilointegrazione;
        private Settori settore;
        /// <summary>
        /// Only the manual pay-item list has a backing field and a notifying setter; the other
        /// three collections are auto-properties.
        /// </summary>
        private ObservableCollection<Vocipaga> listavocipagamanuali;

        public int Id
        {
            get { return this.id; }
            set { this.id = value; this.OnPropertyChanged("Id"); }
        }
        public int Codice
        {
            get { return this.codice; }
            set { this.codice = value; this.OnPropertyChanged("Codice"); }
        }
        [LunghezzaMax(50)]
        public string Descrizione
        {
            get { return this.descrizione; }
            set { this.descrizione = value; this.OnPropertyChanged("Descrizione"); }
        }
        public int IdSettore
        {
            get { return this.idsettore; }
            set { this.idsettore = value; this.OnPropertyChanged("IdSettore"); }
        }
        public byte? NumeroMensilita
        {
            get { return this.numeromensilita; }
            set { this.numeromensilita = value; this.OnPropertyChanged("NumeroMensilita"); }
        }
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? DivisoreOrario
        {
            get { return this.divisoreorario; }
            set { this.divisoreorario = value; this.OnPropertyChanged("DivisoreOrario"); }
        }
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? DivisoreGiornaliero
        {
            get { return this.divisoregiornaliero; }
            set { this.divisoregiornaliero = value; this.OnPropertyChanged("DivisoreGiornaliero"); }
        }
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? OreSettimanali
        {
            get { return this.oresettimanali; }
            set { this.oresettimanali = value; this.OnPropertyChanged("OreSettimanali"); }
        }
        public short? OreFerie
        {
            get { return this.oreferie; }
            set { this.oreferie = value; this.OnPropertyChanged("OreFerie"); }
        }
        public short? OreExFestivita
        {
            get { return this.oreexfestivita; }
            set { this.oreexfestivita = value; this.OnPropertyChanged("OreExFestivita"); }
        }
        public short? OrePermessi
        {
            get { return this.orepermessi; }
            set { this.orepermessi = value; this.OnPropertyChanged("OrePermessi"); }
        }
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? GiorniFerie
        {
            get { return this.giorniferie; }
            set { this.giorniferie = value; this.OnPropertyChanged("GiorniFerie"); }
        }
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? GiorniExFestivita
        {
            get { return this.giorniexfestivita; }
            set { this.giorniexfestivita = value; this.OnPropertyChanged("GiorniExFestivita"); }
        }
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? GiorniPermessi
        {
            get { return this.giornipermessi; }
            set { this.giornipermessi = value; this.OnPropertyChanged("GiorniPermessi"); }
        }
        public bool? swPermessiMeseIntero
        {
            get { return this.swpermessimeseintero; }
            set { this.swpermessimeseintero = value; this.OnPropertyChanged("swPermessiMeseIntero"); }
        }
        public bool? swRiproporzionamentoFerie
        {
            get { return this.swriproporzionamentoferie; }
            set { this.swriproporzionamentoferie = value; this.OnPropertyChanged("swRiproporzionamentoFerie"); }
        }
        public bool swEdilizia
        {
            get { return this.swedilizia; }
            set { this.swedilizia = value; this.OnPropertyChanged("swEdilizia"); }
        }
        public bool? swAutomatismoEdilizia
        {
            get { return this.swautomatismoedilizia; }
            set { this.swautomatismoedilizia = value; this.OnPropertyChanged("swAutomatismoEdilizia"); }
        }
        [LunghezzaMax(2)]
        public string TipoEdilizia
        {
            get { return this.tipoedilizia; }
            set { this.tipoedilizia = value; this.OnPropertyChanged("TipoEdilizia"); }
        }
        public Integrazioni ProfiloIntegrazione
        {
            get { return this.profilointegrazione; }
            set { this.profilointegrazione = value; this.OnPropertyChanged("ProfiloIntegrazione"); }
        }
        public Settori Settore
        {
            get { return this.settore; }
            set { this.settore = value; this.OnPropertyChanged("Settore"); }
        }
        /// <summary>
        /// No initializer is declared for these collections, so each is null until assigned, and
        /// adding items before that throws.
        /// </summary>
        public ObservableCollection<Vocipaga> ListaVocipaga { get; set; }
        public ObservableCollection<Vocipaga> ListaVocipagaAutomatiche { get; set; }
        public ObservableCollection<Contrattimaggiorazioni> ListaMaggiorazioni { get; set; }
        /// <summary>
        /// Replacing this collection raises ListaVocipagaManuali. Adding or removing items inside
        /// it is reported by the collection itself, not by this setter.
        /// </summary>
        public ObservableCollection<Vocipaga> ListaVocipagaManuali
        {
            get { return this.listavocipagamanuali; }
            set { this.listavocipagamanuali = value; this.OnPropertyChanged("ListaVocipagaManuali"); }
        }
    }
}
