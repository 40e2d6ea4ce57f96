/*
 * Records one payment: an amount of a given payment type booked against document IdCassa, with an
 * optional Tipiincassi object alongside the numeric type id. Validation requires IdCassa,
 * IdTipoIncasso and Valore all to be non-zero, and checks all three on every call.
 */
using Libreria;
using System.ComponentModel;

namespace CarteAddebito.Model
{
    public class Cassaincassi : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private int idcassa;
        private int idtipoincasso;
        private decimal valore;
        
        /// <summary>
        /// Kept separately from idtipoincasso; setting one does not update the other.
        /// </summary>
        private Tipiincassi tipoincasso;

        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        public int IdCassa
        {
            get { return idcassa; }
            set { idcassa = value; OnPropertyChanged("IdCassa"); }
        }

        public int IdTipoIncasso
        {
            get { return idtipoincasso; }
            set { idtipoincasso = value; OnPropertyChanged("IdTipoIncasso"); }
        }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal Valore
        {
            get { return valore; }
            // Also notifies ColoreImporto, so bindings that depend on the amount refresh whenever
            // it changes.
            set { valore = value; OnPropertyChanged("Valore");
                OnPropertyChanged("ColoreImporto");
            }
        }

      

        #region IDataErrorInfo
        public string Error
        {
            get { return null; }
        }

        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string strMessage = "Campo obbligatorio";

                string result = null;

                if (IdCassa == 0)
                {
                    IsValid = false;

                    if (columnName == "IdCassa")
                        result = strMessage;
                }

                if (IdTipoIncasso == 0)
                {
                    IsValid = false;

                    if (columnName == "IdTipoIncasso")
                        result = strMessage;
                }

                // Only exactly zero is rejected, so a negative amount such as -20 passes.
                if (Valore == 0m)
                {
                    IsValid = false;

                    if (columnName == "Valore")
                        result = strMessage;
                }

                return result;
            }
        }
        #endregion

        /// <summary>
        /// All fields start at defaults, so a new payment is invalid until the two ids and a
        /// non-zero amount are set.
        /// </summary>
        public Cassaincassi()
        {

        }

        public Tipiincassi TipoIncasso
        {
            get { return tipoincasso; }
            set { tipoincasso = value; OnPropertyChanged("TipoIncasso"); }
        }
    }
}
