/*
 * Holds one row tied to a Cassa object, with an amount, a remaining balance, a reference text and
 * two flags. Each property is a backing field plus a setter that stores the value and then calls
 * OnPropertyChanged with the property's own name. There is no validation, and no property is
 * derived from another.
 */
using Libreria;

namespace Conto.Model
{
    public class Cassaacconti : ZENRELORModel
    {
        public Cassaacconti() : base()
        {
        }

        int id;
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
        /// Only the object reference is kept, with no id field beside it, and the setter accepts
        /// null.
        /// </summary>
        Cassa cassaacconto;
        public Cassa CassaAcconto
        {
            get { return cassaacconto; }
            set
            {
                cassaacconto = value;
                OnPropertyChanged("CassaAcconto");
            }
        }

        decimal importo;
        public decimal Importo
        {
            get { return importo; }
            set
            {
                importo = value;
                OnPropertyChanged("Importo");
            }
        }

        /// <summary>
        /// Residuo is independent of Importo: setting Importo leaves Residuo as it was, so callers
        /// must keep the two consistent themselves.
        /// </summary>
        decimal residuo;
        public decimal Residuo
        {
            get { return residuo; }
            set
            {
                residuo = value;
                OnPropertyChanged("Residuo");
            }
        }

        string riferimento;
        public string Riferimento
        {
            get { return riferimento; }
            set
            {
                riferimento = value;
                OnPropertyChanged("Riferimento");
            }
        }

        bool swperconto;
        public bool swPerconto
        {
            get { return swperconto; }
            set
            {
                swperconto = value;
                OnPropertyChanged("swPerconto");
            }
        }

        /// <summary>
        /// swPerconto is a plain bool that starts false, while swAccontoAgenzia is nullable and
        /// starts null, so code reading it has three states to handle.
        /// </summary>
        bool? swaccontoagenzia;
        public bool? swAccontoAgenzia
        {
            get { return swaccontoagenzia; }
            set
            {
                swaccontoagenzia = value;
                OnPropertyChanged("swAccontoAgenzia");
            }
        }
    }
}
