/*
 * A bindable record of one tax-credit entry. Each property stores its value in a private field and
 * then calls OnPropertyChanged with its own name, so anything observing the object learns of every
 * assignment. No property depends on another and none checks its input; the class only carries
 * values between whoever fills it and whoever reads it.
 */
using Libreria;

namespace LibreriaContabilita.Model
{
    public class CreditiImposta:ZENRELORModel
    {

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

        private string codicetributo;
        public string CodiceTributo
        {
            get { return codicetributo; }
            set
            {
                codicetributo = value;
                OnPropertyChanged("CodiceTributo");
            }
        }

        private int mese;
        public int Mese
        {
            get { return mese; }
            set
            {
                mese = value;
                OnPropertyChanged("Mese");
            }
        }

        private string periodo;
        public string Periodo
        {
            get { return periodo; }
            set
            {
                periodo = value;
                OnPropertyChanged("Periodo");
            }
        }

        /// <summary>
        /// Importo is a non-nullable decimal and reads as 0 until assigned. The two amounts after
        /// it are nullable and stay null until set, so readers must handle null for them but not
        /// for Importo.
        /// </summary>
        private decimal importo;
        public decimal Importo
        {
            get { return importo; }
            set
            {
                importo = value;
                OnPropertyChanged("Importo");
            }
        }

        private decimal? importoutilizzato;
        public decimal? ImportoUtilizzato
        {
            get { return importoutilizzato; }
            set
            {
                importoutilizzato = value;
                OnPropertyChanged("ImportoUtilizzato");
            }
        }

        private decimal? importousato;
        public decimal? ImportoUsato { get { return importousato; }
            set
            {
                importousato = value;
                OnPropertyChanged("ImportoUsato");
            }
        }

    }
}
