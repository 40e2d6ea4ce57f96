/*
 * Holds one monthly revaluation coefficient for binding, raising a change notification on each
 * property set and exposing the month name for display. Validation runs through the IDataErrorInfo
 * indexer, which returns the message for the queried field and also recomputes IsValid from all
 * three required fields. The view model reads that IsValid flag to enable saving.
 */
using Libreria;
using System.ComponentModel;
using System.Globalization;

namespace RivalutazioneTFR.Model
{
    /// <summary>
    /// Model del singolo coefficiente di rivalutazione
    /// </summary>
    public class RivalutazioneTFR : ZENRELORModel, IDataErrorInfo
    {
        int id;
        int anno;
        int mese;
        decimal coefficiente;
        /// <summary>
        /// Null means no index was entered, and the item can still pass validation without one.
        /// </summary>
        decimal? indice;

        /// <summary>
        /// Codice interno
        /// </summary>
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
        /// Anno di riferimento
        /// </summary>
        public int Anno
        {
            get { return anno; }
            set
            {
                anno = value;
                OnPropertyChanged("Anno");
            }
        }

        /// <summary>
        /// Mese di riferimento
        /// </summary>
        public int Mese
        {
            get { return mese; }
            set
            {
                mese = value;
                OnPropertyChanged("Mese");
                // MeseVis depends on Mese, so bridator binding is notified too.
                OnPropertyChanged("MeseVis");
            }
        }

        /// <summary>
        /// Coefficiente montante applicato alla rivalutazione
        /// </summary>
        [CifreIntere(1), CifreDecimali(8)]
        public decimal Coefficiente
        {
            get { return coefficiente; }
            set
            {
                coefficiente = value;
                OnPropertyChanged("Coefficiente");
            }
        }

        /// <summary>
        /// Indice utilizzato per la rivalutazione 75% + ISTAT
        /// </summary>
        [CifreIntere(3), CifreDecimali(1)]
        public decimal? Indice
        {
            get { return indice; }
            set
            {
                indice = value;
                OnPropertyChanged("Indice");
            }
        }

        /// <summary>
        /// Nome del mese per la visualizzazione
        /// </summary>
        public string MeseVis
        {
            get
            {
                // GetMonthName takes only 1 to 13, so mese must be set before this is read; the
                // name follows the current culture.
                return CultureInfo.CurrentCulture.DateTimeFormat.GetMonthName(mese).ToUpper();
            }
        }

        /// <summary>
        /// No object-level error; messages come only per field through the indexer.
        /// </summary>
        public string Error { get => null; }

        public string this[string columnName]
        {
            get
            {
                // IsValid is reset on every query and cleared by any missing field, so after any
                // single column lookup it reflects the whole object, not only columnName.
                IsValid = true;
                string error = "Campo obbligatorio";
                string val = null;

                // Zero counts as missing for each required field, but the message is returned only
                // for the column being queried. Example: with Anno 0, Mese 5 and Coefficiente
                // 1.02, a query for Mese returns null while IsValid becomes false.
                if (Anno == 0)
                {
                    IsValid = false;
                    if (columnName == "Anno")
                        val = error;
                }
                if (Mese == 0)
                {
                    IsValid = false;
                    if (columnName == "Mese")
                        val = error;
                }
                if (Coefficiente == 0)
                {
                    IsValid = false;
                    if (columnName == "Coefficiente")
                        val = error;
                }

                return val;
            }
        }
    }
}
