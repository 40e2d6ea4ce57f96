/*
 * Holds one contribution row as a bindable record with no calculation of its own. It carries the
 * payslip key, a one-character kind, an optional fund key and a general base. It then has three
 * numbered base slots with employee and company amounts, two relief amounts, three small slot
 * counters and two further contribution amounts. Callers fill it and read it back. Every property
 * is a plain stored value, so nothing here keeps the general base, the slots or the counters
 * consistent with one another.
 */
using Libreria;

namespace CalcoloCedolini.Model
{
    /// <summary>
    /// One row of contributions per payslip and fund: up to three taxable bases, each with bridator own
    /// employee and company contribution. Every setter raises a change notification even when the
    /// value is unchanged, so bound views refresh on each assignment.
    /// </summary>
    public class Cedolinienti : ZENRELORModel
    {
        /// <summary>
        /// Id and IdCedolini are non-nullable ints, so a newly constructed row reads 0 in both
        /// until they are assigned.
        /// </summary>
        private int id;
        private int idcedolini;
        private string tipo;
        /// <summary>
        /// The fund key is nullable, unlike the payslip key, so a row can hold no fund at all and
        /// read null rather than 0.
        /// </summary>
        private int? idente;
        /// <summary>
        /// Imponibile stands apart from the three numbered slots; the class neither derives it from
        /// them nor splits it into them.
        /// </summary>
        private decimal? imponibile;
        private decimal? imponibile1;
        private decimal? imponibile2;
        private decimal? contributodipendente1;
        private decimal? contributodipendente2;
        private decimal? contributoazienda1;
        private decimal? contributoazienda2;
        /// <summary>
        /// Relief amounts exist only for slots 1 and 2; slot 3 has a base and both contributions
        /// but no relief field.
        /// </summary>
        private decimal? agevolazione1;
        private decimal? agevolazione2;
        /// <summary>
        /// The slot-3 fields are declared after the reliefs, so field order does not follow slot
        /// order; the properties below keep this same order.
        /// </summary>
        private decimal? imponibile3;
        private decimal? contributodipendente3;
        private decimal? contributoazienda3;
        /// <summary>
        /// The counters are byte? with no digit attributes, so they hold whole values from 0 to
        /// 255, and null means unset.
        /// </summary>
        private byte? numeroimponibile1;
        private byte? numeroimponibile2;
        private byte? numeroimponibile3;
        private decimal? contributoape;
        private decimal? contributofsn;
        public int Id
        {
            get { return this.id; }
            // The name passed to OnPropertyChanged is a string literal matching the property
            // exactly; renaming a property without changing its string leaves listeners keyed on
            // the old name without updates.
            set { this.id = value; this.OnPropertyChanged("Id"); }
        }
        public int IdCedolini
        {
            get { return this.idcedolini; }
            set { this.idcedolini = value; this.OnPropertyChanged("IdCedolini"); }
        }
        /// <summary>
        /// LunghezzaMax(1) is attached to Tipo, but the setter itself stores any string, including
        /// null, and does no length check.
        /// </summary>
        [LunghezzaMax(1)]
        public string Tipo
        {
            get { return this.tipo; }
            set { this.tipo = value; this.OnPropertyChanged("Tipo"); }
        }
        public int? IdEnte
        {
            get { return this.idente; }
            set { this.idente = value; this.OnPropertyChanged("IdEnte"); }
        }
        /// <summary>
        /// Every base, contribution and relief amount carries the same pair of attributes, six
        /// integer digits and two decimals, so 999999.99 is the widest value of that shape.
        /// </summary>
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? Imponibile
        {
            get { return this.imponibile; }
            set { this.imponibile = value; this.OnPropertyChanged("Imponibile"); }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? Imponibile1
        {
            get { return this.imponibile1; }
            set { this.imponibile1 = value; this.OnPropertyChanged("Imponibile1"); }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? Imponibile2
        {
            get { return this.imponibile2; }
            set { this.imponibile2 = value; this.OnPropertyChanged("Imponibile2"); }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? ContributoDipendente1
        {
            get { return this.contributodipendente1; }
            set { this.contributodipendente1 = value; this.OnPropertyChanged("ContributoDipendente1"); }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? ContributoDipendente2
        {
            get { return this.contributodipendente2; }
            set { this.contributodipendente2 = value; this.OnPropertyChanged("ContributoDipendente2"); }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? ContributoAzienda1
        {
            get { return this.contributoazienda1; }
            set { this.contributoazienda1 = value; this.OnPropertyChanged("ContributoAzienda1"); }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? ContributoAzienda2
        {
            get { return this.contributoazienda2; }
            set { this.contributoazienda2 = value; this.OnPropertyChanged("ContributoAzienda2"); }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? Agevolazione1
        {
            get { return this.agevolazione1; }
            set { this.agevolazione1 = value; this.OnPropertyChanged("Agevolazione1"); }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? Agevolazione2
        {
            get { return this.agevolazione2; }
            set { this.agevolazione2 = value; this.OnPropertyChanged("Agevolazione2"); }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? Imponibile3
        {
            get { return this.imponibile3; }
            set { this.imponibile3 = value; this.OnPropertyChanged("Imponibile3"); }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? ContributoDipendente3
        {
            get { return this.contributodipendente3; }
            set { this.contributodipendente3 = value; this.OnPropertyChanged("ContributoDipendente3"); }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? ContributoAzienda3
        {
            get { return this.contributoazienda3; }
            set { this.contributoazienda3 = value; this.OnPropertyChanged("ContributoAzienda3"); }
        }
        /// <summary>
        /// The counters match the slots by name only; nothing in code links NumeroImponibile1 to
        /// Imponibile1 or updates one when the other changes.
        /// </summary>
        public byte? NumeroImponibile1
        {
            get { return this.numeroimponibile1; }
            set { this.numeroimponibile1 = value; this.OnPropertyChanged("NumeroImponibile1"); }
        }
        public byte? NumeroImponibile2
        {
            get { return this.numeroimponibile2; }
            set { this.numeroimponibile2 = value; this.OnPropertyChanged("NumeroImponibile2"); }
        }
        public byte? NumeroImponibile3
        {
            get { return this.numeroimponibile3; }
            set { this.numeroimponibile3 = value; this.OnPropertyChanged("NumeroImponibile3"); }
        }
        /// <summary>
        /// Unlike every other amount in this row, ContributoApe and ContributoFSN carry no digit
        /// attributes.
        /// </summary>
        public decimal? ContributoApe
        {
            get { return this.contributoape; }
            set { this.contributoape = value; this.OnPropertyChanged("ContributoApe"); }
        }
        public decimal? ContributoFSN
        {
            get { return this.contributofsn; }
            // The notification string keeps the upper-case FSN suffix, so a listener comparing
            // names must use the same casing.
            set { this.contributofsn = value; this.OnPropertyChanged("ContributoFSN"); }
        }
    }
}
