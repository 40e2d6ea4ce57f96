/*
 * Holds one profile row under an integration record: a one-character kind, a seniority value, two
 * carenza day counts, and five numbered periods that each pair a day count with a percentage.
 * Values are only stored and notified. Nothing here checks that periods are ordered or that
 * percentages stay in range.
 */
namespace CalcoloCedolini.Model
{
    /// <summary>
    /// Libreria types are named in full here instead of through a using directive.
    /// OnPropertyChanged is inherited from ZENRELORModel, the same base the other records use.
    /// </summary>
    public class Integrazioniprofili : Libreria.ZENRELORModel
    {
        private int id;
        private int idintegrazioni;
        private string tipo;
        /// <summary>
        /// Anzianita is a plain short and reads 0 until set, while every day count and percentage
        /// after it is nullable, so unused periods read null.
        /// </summary>
        private short anzianita;
        private short? giornilimitecarenza;
        private short? giornicarenzapersi;
        /// <summary>
        /// Periods are paired by number only: GiorniPeriodo2 goes with PercentualePeriodo2 by name,
        /// and a period with days set but a null percentage is not rejected here.
        /// </summary>
        private short? giorniperiodo1;
        /// <summary>
        /// Percentages have three integer digits and two decimals, so 100.00 fits that shape, while
        /// day counts are short whole numbers up to 32767.
        /// </summary>
        private decimal? percentualeperiodo1;
        private short? giorniperiodo2;
        private decimal? percentualeperiodo2;
        private short? giorniperiodo3;
        private decimal? percentualeperiodo3;
        private short? giorniperiodo4;
        private decimal? percentualeperiodo4;
        /// <summary>
        /// The five periods are fixed fields, not a list, so code that walks them must name each of
        /// the five property pairs.
        /// </summary>
        private short? giorniperiodo5;
        private decimal? percentualeperiodo5;

        public int Id
        {
            get { return this.id; }
            set { this.id = value; this.OnPropertyChanged("Id"); }
        }
        public int IdIntegrazioni
        {
            get { return this.idintegrazioni; }
            set { this.idintegrazioni = value; this.OnPropertyChanged("IdIntegrazioni"); }
        }
        [Libreria.LunghezzaMax(1)]
        public string Tipo
        {
            get { return this.tipo; }
            set { this.tipo = value; this.OnPropertyChanged("Tipo"); }
        }
        public short Anzianita
        {
            get { return this.anzianita; }
            set { this.anzianita = value; this.OnPropertyChanged("Anzianita"); }
        }
        public short? GiorniLimiteCarenza
        {
            get { return this.giornilimitecarenza; }
            set { this.giornilimitecarenza = value; this.OnPropertyChanged("GiorniLimiteCarenza"); }
        }
        public short? GiorniCarenzaPersi
        {
            get { return this.giornicarenzapersi; }
            set { this.giornicarenzapersi = value; this.OnPropertyChanged("GiorniCarenzaPersi"); }
        }
        public short? GiorniPeriodo1
        {
            get { return this.giorniperiodo1; }
            set { this.giorniperiodo1 = value; this.OnPropertyChanged("GiorniPeriodo1"); }
        }
        [Libreria.CifreIntere(3)]
        [Libreria.CifreDecimali(2)]
        public decimal? PercentualePeriodo1
        {
            get { return this.percentualeperiodo1; }
            set { this.percentualeperiodo1 = value; this.OnPropertyChanged("PercentualePeriodo1"); }
        }
        public short? GiorniPeriodo2
        {
            get { return this.giorniperiodo2; }
            set { this.giorniperiodo2 = value; this.OnPropertyChanged("GiorniPeriodo2"); }
        }
        [Libreria.CifreIntere(3)]
        [Libreria.CifreDecimali(2)]
        public decimal? PercentualePeriodo2
        {
            get { return this.percentualeperiodo2; }
            set { this.percentualeperiodo2 = value; this.OnPropertyChanged("PercentualePeriodo2"); }
        }
        public short? GiorniPeriodo3
        {
            get { return this.giorniperiodo3; }
            set { this.giorniperiodo3 = value; this.OnPropertyChanged("GiorniPeriodo3"); }
        }
        [Libreria.CifreIntere(3)]
        [Libreria.CifreDecimali(2)]
        public decimal? PercentualePeriodo3
        {
            get { return this.percentualeperiodo3; }
            set { this.percentualeperiodo3 = value; this.OnPropertyChanged("PercentualePeriodo3"); }
        }
        public short? GiorniPeriodo4
        {
            get { return this.giorniperiodo4; }
            set { this.giorniperiodo4 = value; this.OnPropertyChanged("GiorniPeriodo4"); }
        }
        [Libreria.CifreIntere(3)]
        [Libreria.CifreDecimali(2)]
        public decimal? PercentualePeriodo4
        {
            get { return this.percentualeperiodo4; }
            set { this.percentualeperiodo4 = value; this.OnPropertyChanged("PercentualePeriodo4"); }
        }
        public short? GiorniPeriodo5
        {
            get { return this.giorniperiodo5; }
            set { this.giorniperiodo5 = value; this.OnPropertyChanged("GiorniPeriodo5"); }
        }
        [Libreria.CifreIntere(3)]
        [Libreria.CifreDecimali(2)]
        public decimal? PercentualePeriodo5
        {
            get { return this.percentualeperiodo5; }
            set { this.percentualeperiodo5 = value; this.OnPropertyChanged("PercentualePeriodo5"); }
        }

    }
}
