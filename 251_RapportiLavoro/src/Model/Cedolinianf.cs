/*
 * Models one instalment as a bindable record: a Tipo code, a month, a day count and an amount, an
 * optional second amount, a flag, and an optional IdCedolini link. Every setter raises
 * OnPropertyChanged with its own property name after storing the value. swPagato is computed from
 * IdCedolini rather than stored.
 */
using Libreria;

namespace RapportiLavoro.Model
{
    /// <summary>
    /// One payslip instalment of a family allowance request, tied to bridator parent by
    /// IdRapportilavoroanf.
    /// </summary>
    public class Cedolinianf : ZENRELORModel
    {
        private int id;

        private int idrapportilavoroanf;

        private string tipo;

        private int mese;

        private int giorni;

        private decimal importo;

        private int? idcedolini;

        private bool? swcovidfis;

        private decimal? importodl79;

        private string cedolinopagamento;

        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        public int IdRapportilavoroanf
        {
            get { return idrapportilavoroanf; }
            set { idrapportilavoroanf = value; OnPropertyChanged("IdRapportilavoroanf"); }
        }

        /// <summary>
        /// The setter itself does not enforce LunghezzaMax(1): a string of any length is stored as
        /// given.
        /// </summary>
        [LunghezzaMax(1)]
        public string Tipo
        {
            get { return tipo; }
            set { tipo = value; OnPropertyChanged("Tipo"); }
        }

        public int Mese
        {
            get { return mese; }
            set { mese = value; OnPropertyChanged("Mese"); }
        }

        public int Giorni
        {
            get { return giorni; }
            set { giorni = value; OnPropertyChanged("Giorni"); }
        }

        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal Importo
        {
            get { return importo; }
            set { importo = value; OnPropertyChanged("Importo"); }
        }

        public int? IdCedolini
        {
            get { return idcedolini; }
            set { idcedolini = value; OnPropertyChanged("IdCedolini"); }
        }

        public bool? swCovidFis
        {
            get { return swcovidfis; }
            set { swcovidfis = value; OnPropertyChanged("swCovidFis"); }
        }

        /// <summary>
        /// Nullable, unlike Importo, so an unset value (null) stays distinct from an amount of 0.
        /// </summary>
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? ImportoDL79
        {
            get { return importodl79; }
            set { importodl79 = value; OnPropertyChanged("ImportoDL79"); }
        }

        /// <summary>
        /// True exactly when IdCedolini holds a value: IdCedolini = 12 gives true, and null gives
        /// false. Setting IdCedolini raises only "IdCedolini", so bindings to swPagato are not
        /// notified when it changes.
        /// </summary>
        public bool swPagato
        {
            get { return IdCedolini != null; }
        }

        public string CedolinoPagamento
        {
            get { return cedolinopagamento; }
            set { cedolinopagamento = value; OnPropertyChanged("CedolinoPagamento"); }
        }
    }
}
