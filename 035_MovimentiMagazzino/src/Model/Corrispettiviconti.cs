/*
 * Bindable record for one account line of a daily total, validated through IDataErrorInfo. Setters
 * store the field and raise OnPropertyChanged under the property's own name. The indexer runs six
 * required-field checks on every call: IdAttivita, Sezionale, DataCorrispettivi, TipoRigo,
 * IdSchedaContabile and Importo. It recomputes IsValid for the whole object each time. It returns
 * "Campo obbligatorio" only when the requested column is among the failures. CodiceIva and the
 * three optional cost and job references are not validated.
 */
using Libreria;
using System;
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;
using System.ComponentModel;

namespace MovimentiMagazzino.Model
{
    public class Corrispettiviconti : ZENRELORModel, IDataErrorInfo
    {

        private int id;

        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        private int idattivita;

        public int IdAttivita
        {
            get { return idattivita; }
            set { idattivita = value; OnPropertyChanged("IdAttivita"); }
        }

        private int sezionale;

        [CifreIntere(2)]
        public int Sezionale
        {
            get { return sezionale; }
            set { sezionale = value; OnPropertyChanged("Sezionale"); }
        }

        private DateTime datacorrispettivi;

        public DateTime DataCorrispettivi
        {
            get { return datacorrispettivi; }
            set { datacorrispettivi = value; OnPropertyChanged("DataCorrispettivi"); }
        }

        private string tiporigo;

        [LunghezzaMax(1)]
        public string TipoRigo
        {
            get { return tiporigo; }
            set { tiporigo = value; OnPropertyChanged("TipoRigo"); }
        }
        private int idschedacontabile;

        public int IdSchedaContabile
        {
            get { return idschedacontabile; }
            set { idschedacontabile = value; OnPropertyChanged("IdSchedaContabile"); }
        }

        private string codiceiva;

        [LunghezzaMax(10)]
        public string CodiceIva
        {
            get { return codiceiva; }
            set { codiceiva = value; OnPropertyChanged("CodiceIva"); }
        }

        /// <summary>
        /// IdCentroCosto, IdAppaltoCommessa and IdCantiere are nullable and unchecked, so a line is
        /// valid with any of them left null.
        /// </summary>
        private int? idcentrocosto;

        public int? IdCentroCosto
        {
            get { return idcentrocosto; }
            set { idcentrocosto = value; OnPropertyChanged("IdCentroCosto"); }
        }

        private int? idappaltocommessa;

        public int? IdAppaltoCommessa
        {
            get { return idappaltocommessa; }
            set { idappaltocommessa = value; OnPropertyChanged("IdAppaltoCommessa"); }
        }

        private int? idcantiere;

        public int? IdCantiere
        {
            get { return idcantiere; }
            set { idcantiere = value; OnPropertyChanged("IdCantiere"); }
        }

        /// <summary>
        /// Importo is non-nullable, so an unset amount reads as zero, and zero fails validation.
        /// </summary>
        private decimal importo;

        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal Importo
        {
            get { return importo; }
            set { importo = value; OnPropertyChanged("Importo"); }
        }

        /// <summary>
        /// Always returns null, so a caller looking for a record-wide message gets nothing and must
        /// ask per column.
        /// </summary>
        public string Error
        {
            get
            {
                return null;
            }
        }

        /// <summary>
        /// Every call re-evaluates all six rules regardless of columnName. For example, with
        /// Importo 0 and TipoRigo "D", asking for "TipoRigo" returns null but still sets IsValid to
        /// false.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // Resetting IsValid before the checks lets the flag recover once all fields are
                // filled. Without the reset, an earlier failure would stay set.
                IsValid = true;
                string message = "Campo obbligatorio";
                string result = null;
                if (IdAttivita == 0)
                {
                    IsValid = false;
                    if (columnName == "IdAttivita") result = message;
                }
                if (Sezionale == 0)
                {
                    IsValid = false;
                    if (columnName == "Sezionale") result = message;
                }
                if (DataCorrispettivi == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == "DataCorrispettivi") result = message;
                }
                // Null or empty text fails this check, but a single space passes.
                if (string.IsNullOrEmpty(TipoRigo))
                {
                    IsValid = false;
                    if (columnName == "TipoRigo") result = message;
                }
                // An IdSchedaContabile of 0 is treated as "no account chosen".
                if (IdSchedaContabile==0)
                {
                    IsValid = false;
                    if (columnName == "IdSchedaContabile") result = message;
                }
                // Only exactly zero fails. Negative amounts such as -5.00 pass, so sign is not
                // restricted here.
                if (Importo == decimal.Zero)
                {
                    IsValid = false;
                    if (columnName == "Importo") result = message;
                }

                return result;
            }
        }
    }
}
