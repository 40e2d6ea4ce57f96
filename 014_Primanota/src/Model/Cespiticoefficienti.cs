/*
 * Models one coefficient row holding an IdVoce, a year, a nullable rate and nullable minimum and
 * maximum year counts. Each setter notifies by property name through ZENRELORModel. The
 * IDataErrorInfo indexer requires only a nonzero IdVoce and Anno. It resets IsValid on each call
 * and returns a message only for the requested column.
 */
using Libreria;
using System.ComponentModel;

namespace Primanota.Model
{
    public class Cespiticoefficienti : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private int idvoce;
        private int anno;
        private decimal? aliquota;
        private int? anniminimo;
        private int? annimassimo;

        public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }
        public int IdVoce { get { return idvoce; } set { idvoce = value; OnPropertyChanged("IdVoce"); } }
        /// <summary>
        /// Declared with four integer digits; 0 is the only value the indexer rejects.
        /// </summary>
        [CifreIntere(4)]
        public int Anno { get { return anno; } set { anno = value; OnPropertyChanged("Anno"); } }
        /// <summary>
        /// Three integer and two decimal digits, for example 12.50. It may be null.
        /// </summary>
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? Aliquota { get { return aliquota; } set { aliquota = value; OnPropertyChanged("Aliquota"); } }
        /// <summary>
        /// AnniMinimo and AnniMassimo each have two integer digits and may be null; the indexer
        /// compares neither one with the other.
        /// </summary>
        [CifreIntere(2)]
        public int? AnniMinimo { get { return anniminimo; } set { anniminimo = value; OnPropertyChanged("AnniMinimo"); } }
        [CifreIntere(2)]
        public int? AnniMassimo { get { return annimassimo; } set { annimassimo = value; OnPropertyChanged("AnniMassimo"); } }

        public string Error => null;
        public string this[string columnName]
        {
            get
            {
                // Both checks always run. Example: IdVoce 5 and Anno 0 with columnName "IdVoce"
                // returns null but sets IsValid false.
                IsValid = true;
                string errore = "Campo obbligatorio";
                string msg = null;
                if (IdVoce == 0)
                {
                    IsValid = false;
                    if (columnName == "IdVoce") { msg = errore; }
                }
                if (Anno == 0)
                {
                    IsValid = false;
                    if (columnName == "Anno") { msg = errore; }
                }
                return msg;
            }
        }
    }
}
