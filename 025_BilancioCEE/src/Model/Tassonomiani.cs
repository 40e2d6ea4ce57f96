/*
 * Holds one taxonomy entry with an external string, a description, a link flag, and value-type,
 * period-type and numeric-type strings. Setters store their value and notify with the property
 * name. The indexer requires only TassonomiaXblr.
 */
using Libreria;
using System.ComponentModel;

namespace BilancioCEE.Model
{
    public class Tassonomiani : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }

        private string tassonomiaxblr;
        [LunghezzaMax(300)]
        public string TassonomiaXblr
        {
            get { return tassonomiaxblr; }
            set
            {
                tassonomiaxblr = value;
                OnPropertyChanged(nameof(TassonomiaXblr));
            }
        }

        private string descrizione;
        /// <summary>
        /// Descrizione is not required here, unlike Tassonomiabilanci.Descrizione.
        /// </summary>
        [LunghezzaMax(300)]
        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged(nameof(Descrizione));
            }
        }

        /// <summary>
        /// The flag has three states, and null means it was not set.
        /// </summary>
        private bool? swcollegabile;
        public bool? swCollegabile
        {
            get { return swcollegabile; }
            set
            {
                swcollegabile = value;
                OnPropertyChanged(nameof(swCollegabile));
            }
        }

        /// <summary>
        /// The declared maximum is a single character, but the setter stores any text.
        /// </summary>
        private string tipovalore;
        [LunghezzaMax(1)]
        public string TipoValore
        {
            get { return tipovalore; }
            set
            {
                tipovalore = value;
                OnPropertyChanged(nameof(TipoValore));
            }
        }

        /// <summary>
        /// The declared maximum is 20, but the setter stores any text.
        /// </summary>
        private string periodtype;
        [LunghezzaMax(20)]
        public string PeriodType
        {
            get { return periodtype; }
            set
            {
                periodtype = value;
                OnPropertyChanged(nameof(PeriodType));
            }
        }

        private string tiponumerico;
        [LunghezzaMax(10)]
        public string TipoNumerico
        {
            get { return tiponumerico; }
            set
            {
                tiponumerico = value;
                OnPropertyChanged(nameof(TipoNumerico));
            }
        }

        /// <summary>
        /// Returning null means there is no object-level error message.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        public string this[string columnName]
        {
            get
            {
                // With a single check, IsValid simply equals whether TassonomiaXblr is non-empty.
                // For example, with "" a query for "Descrizione" returns null while IsValid
                // becomes false.
                IsValid = true;
                string MESSAGE = "Campo obbligatorio";
                string ret = null;

                if (string.IsNullOrEmpty(TassonomiaXblr))
                {
                    IsValid = false;
                    if (columnName == "TassonomiaXblr") ret = MESSAGE;
                }
                return ret;
            }
        }
    }
}
