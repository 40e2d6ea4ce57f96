/*
 * Bindable profile row linked by IdIntegrazioni, holding an Anzianita value, nullable
 * GiorniLimiteCarenza and GiorniCarenzaPersi counts, and five numbered pairs of nullable day
 * counts and percentages. Each setter raises OnPropertyChanged with a literal name string. The
 * constructor sets a default Tipo. The IDataErrorInfo indexer requires only a nonzero Anzianita,
 * so every period field and both carenza counts may stay null and still pass.
 */
using Libreria;
using System.ComponentModel;

namespace Contratti.Model
{
    public class Integrazioniprofili : Libreria.ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private int idintegrazioni;
        private string tipo;
        /// <summary>
        /// Not nullable, so a new instance starts at 0, which the indexer treats as missing.
        /// </summary>
        private short anzianita;
        private short? giornilimitecarenza;
        private short? giornicarenzapersi;
        private short? giorniperiodo1;
        private decimal? percentualeperiodo1;
        private short? giorniperiodo2;
        private decimal? percentualeperiodo2;
        private short? giorniperiodo3;
        private decimal? percentualeperiodo3;
        private short? giorniperiodo4;
        private decimal? percentualeperiodo4;
        private short? giorniperiodo5;
        private decimal? percentualeperiodo5;
        public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }
        public int IdIntegrazioni { get { return idintegrazioni; } set { idintegrazioni = value; OnPropertyChanged("IdIntegrazioni"); } }
        [LunghezzaMax(1)]
        public string Tipo { get { return tipo; } set { tipo = value; OnPropertyChanged("Tipo"); } }
        public short Anzianita { get { return anzianita; } set { anzianita = value; OnPropertyChanged("Anzianita"); } }
        public short? GiorniLimiteCarenza { get { return giornilimitecarenza; } set { giornilimitecarenza = value; OnPropertyChanged("GiorniLimiteCarenza"); } }
        public short? GiorniCarenzaPersi { get { return giornicarenzapersi; } set { giornicarenzapersi = value; OnPropertyChanged("GiorniCarenzaPersi"); } }
        public short? GiorniPeriodo1 { get { return giorniperiodo1; } set { giorniperiodo1 = value; OnPropertyChanged("GiorniPeriodo1"); } }
        /// <summary>
        /// CifreIntere(3) with CifreDecimali(2) is only an attribute on all five percentages; the
        /// setters store any decimal, so 1234.567 is kept as is here.
        /// </summary>
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? PercentualePeriodo1 { get { return percentualeperiodo1; } set { percentualeperiodo1 = value; OnPropertyChanged("PercentualePeriodo1"); } }
        public short? GiorniPeriodo2 { get { return giorniperiodo2; } set { giorniperiodo2 = value; OnPropertyChanged("GiorniPeriodo2"); } }
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? PercentualePeriodo2 { get { return percentualeperiodo2; } set { percentualeperiodo2 = value; OnPropertyChanged("PercentualePeriodo2"); } }
        public short? GiorniPeriodo3 { get { return giorniperiodo3; } set { giorniperiodo3 = value; OnPropertyChanged("GiorniPeriodo3"); } }
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? PercentualePeriodo3 { get { return percentualeperiodo3; } set { percentualeperiodo3 = value; OnPropertyChanged("PercentualePeriodo3"); } }
        public short? GiorniPeriodo4 { get { return giorniperiodo4; } set { giorniperiodo4 = value; OnPropertyChanged("GiorniPeriodo4"); } }
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? PercentualePeriodo4 { get { return percentualeperiodo4; } set { percentualeperiodo4 = value; OnPropertyChanged("PercentualePeriodo4"); } }
        public short? GiorniPeriodo5 { get { return giorniperiodo5; } set { giorniperiodo5 = value; OnPropertyChanged("GiorniPeriodo5"); } }
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? PercentualePeriodo5 { get { return percentualeperiodo5; } set { percentualeperiodo5 = value; OnPropertyChanged("PercentualePeriodo5"); } }

        /// <summary>
        /// Setting Tipo through the property raises OnPropertyChanged during construction; the
        /// value "M" stays unless a caller overwrites it.
        /// </summary>
        public Integrazioniprofili()
        {
            Tipo = "M";
        }

        /// <summary>
        /// Always null; all errors come from the per-column indexer.
        /// </summary>
        public string Error => null;
        /// <summary>
        /// Starts IsValid at true and sets it false when Anzianita is 0, whatever column was asked;
        /// negative values pass. For example, Anzianita 0 with a query for "Tipo" returns null but
        /// leaves IsValid false, while the "Anzianita" query returns "Campo obbligatorio".
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string messaggio = "Campo obbligatorio";
                string errore = null;

                if (Anzianita == 0)
                {
                    IsValid = false;
                    if (columnName == "Anzianita")
                        errore = messaggio;
                }
                return errore;
            }
        }
    }
}
