/*
 * Editable article unit-of-measure row with a separate type and coefficient for carico and for
 * scarico; setters raise OnPropertyChanged and the IDataErrorInfo indexer requires IdArticolo and
 * IdUnitaMisure to be non-zero. UnitaMisura holds display text kept outside validation, in a
 * region labelled read-only although it has a public setter.
 */
using Libreria;

namespace Articoli.Model
{
   public class Articoliunitamisure : ZENRELORModel,System.ComponentModel.IDataErrorInfo
    {
       

        #region Campi

        private int id;
        private int idarticolo;
        private int idunitamisure;
        private string tipocarico;
        private decimal? coefficientecarico;
        private string tiposcarico;
        private decimal? coefficientescarico;
        private string unitamisura;

        #endregion Campi

        #region Proprietà

        public int Id
        {
            get { return id; }
            set
                {
                    id = value;
                    OnPropertyChanged("Id");
                }
        }

 
        public int IdArticolo
        {
            get { return idarticolo; }
            set
            {
                idarticolo = value;
                OnPropertyChanged("IdArticolo");
            }
        }

        public int IdUnitaMisure
        {
            get { return idunitamisure; }
            set
            {
                idunitamisure = value;
                OnPropertyChanged("IdUnitaMisure");
            }
        }
        /// <summary>
        /// TipoCarico and TipoScarico carry LunghezzaMax(1); the indexer does not check them, so
        /// null or empty passes.
        /// </summary>
        [LunghezzaMax(1)]
        public string TipoCarico
        {
            get { return tipocarico; }
            set
            {
                tipocarico = value;
                OnPropertyChanged("TipoCarico");
            }
        }

        /// <summary>
        /// Both coefficients are nullable and marked CifreIntere(5) and CifreDecimali(4); nothing
        /// in this class applies them to quantities.
        /// </summary>
        [CifreIntere(5)]
        [CifreDecimali(4)]
        public decimal? CoefficienteCarico
        {
            get { return coefficientecarico; }
            set
            {
                coefficientecarico = value;
                OnPropertyChanged("CoefficienteCarico");
            }
        }
        [LunghezzaMax(1)]
        public string TipoScarico
        {
            get { return tiposcarico; }
            set
            {
                tiposcarico = value;
                OnPropertyChanged("TipoScarico");
            }
        }
       [CifreIntere(5)]
       [CifreDecimali(4)]
        public decimal? CoefficienteScarico
        {
            get { return coefficientescarico; }
            set
            {
                coefficientescarico = value;
                OnPropertyChanged("CoefficienteScarico");
            }
        }
        
       
        #endregion Proprietà

        #region IDataErrorInfo Members

        public string Error
        {
            get { return null; }
        }

        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                const string required = "Campo obbligatorio";
                string retval = null;

                // Both checks run on every lookup: with IdArticolo 0 and IdUnitaMisure 5, a lookup
                // of "IdUnitaMisure" returns null but IsValid still ends false.
                if (this.IdArticolo == 0)
                {
                    IsValid = false;
                    if (columnName == "IdArticolo") retval = required;
                }
                if (this.IdUnitaMisure == 0)
                {
                    IsValid = false;
                    if (columnName == "IdUnitaMisure") retval = required;
                }

                return retval;
            }
        }

        #endregion
        #region proprietà di sola lettura

        /// <summary>
        /// Set from outside and not tied to IdUnitaMisure; changing the id does not refresh this
        /// text.
        /// </summary>
        public string UnitaMisura
        {
           get { return unitamisura; }
           set { unitamisura = value;OnPropertyChanged("UnitaMisura"); }
        }

        #endregion proprietà di sola lettura
    }
}
