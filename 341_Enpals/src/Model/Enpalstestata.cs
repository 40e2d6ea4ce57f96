/*
 * Holds one year's header: an id, the year, a daily minimum, a solidarity ceiling, and eight pairs
 * of band and ceiling amounts. Each setter raises a change notification under the property's
 * literal name, so views bound to these properties update on assignment. The IDataErrorInfo
 * indexer requires every field to be non-zero. It recomputes IsValid for the whole header on each
 * call and returns the message only for the column asked about. The provider builds one of these
 * per database row, and GetTestata picks one by Anno.
 */
using Libreria;
using System.ComponentModel;

namespace Enpals.Model
{
    public class Enpalstestata : ZENRELORModel, IDataErrorInfo
    {
        /// <summary>
        /// Copied from the database row by the provider. A value of zero is reported as missing by
        /// the indexer.
        /// </summary>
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
        /// <summary>
        /// Key used by GetTestata to select this header. The view model's current year must match
        /// it exactly, or no header is shown.
        /// </summary>
        private int anno;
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
        /// The attributes declare two integer digits and two decimals for this value, while the
        /// band amounts below declare six integer digits and the ceilings four.
        /// </summary>
        private decimal minimalegiornaliero;
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal MinimaleGiornaliero
        {
            get { return minimalegiornaliero; }
            set
            {
                minimalegiornaliero = value;
                OnPropertyChanged("MinimaleGiornaliero");
            }
        }
        /// <summary>
        /// Declares six integer digits and two decimals. As with the other amounts, only a zero
        /// value is rejected by the indexer.
        /// </summary>
        decimal massimalesolidarieta;
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal MassimaleSolidarieta
        {
            get { return massimalesolidarieta; }
            set
            {
                massimalesolidarieta = value;
                OnPropertyChanged("MassimaleSolidarieta");
            }
        }
        /// <summary>
        /// Bands and ceilings come in eight numbered pairs, Scaglione1 with Massimale1 up to
        /// Scaglione8 with Massimale8. Adding a ninth pair means a new field, a new property, a
        /// provider copy line and a new indexer check.
        /// </summary>
        decimal scaglione1;
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal Scaglione1
        {
            get { return scaglione1; }
            set
            {
                scaglione1 = value;
                OnPropertyChanged("Scaglione1");
            }
        }
        /// <summary>
        /// Ceilings declare four integer digits and two decimals. The indexer does not check that
        /// limit, only that the value is not zero.
        /// </summary>
        decimal massimale1;
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal Massimale1
        {
            get { return massimale1; }
            set
            {
                massimale1 = value;
                OnPropertyChanged("Massimale1");
            }
        }
        decimal scaglione2;
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal Scaglione2
        {
            get { return scaglione2; }
            set
            {
                scaglione2 = value;
                OnPropertyChanged("Scaglione2");
            }
        }
        decimal massimale2;
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal Massimale2
        {
            get { return massimale2; }
            set
            {
                massimale2 = value;
                OnPropertyChanged("Massimale2");
            }
        }
        decimal scaglione3;
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal Scaglione3
        {
            get { return scaglione3; }
            set
            {
                scaglione3 = value;
                OnPropertyChanged("Scaglione3");
            }
        }
        decimal massimale3;
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal Massimale3
        {
            get { return massimale3; }
            set
            {
                massimale3 = value;
                OnPropertyChanged("Massimale3");
            }
        }
        decimal scaglione4;
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal Scaglione4
        {
            get { return scaglione4; }
            set
            {
                scaglione4 = value;
                OnPropertyChanged("Scaglione4");
            }
        }
        decimal massimale4;
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal Massimale4
        {
            get { return massimale4; }
            set
            {
                massimale4 = value;
                OnPropertyChanged("Massimale4");
            }
        }
        decimal scaglione5;
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal Scaglione5
        {
            get { return scaglione5; }
            set
            {
                scaglione5 = value;
                OnPropertyChanged("Scaglione5");
            }
        }
        decimal massimale5;
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal Massimale5
        {
            get { return massimale5; }
            set
            {
                massimale5 = value;
                OnPropertyChanged("Massimale5");
            }
        }
        decimal scaglione6;
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal Scaglione6
        {
            get { return scaglione6; }
            set
            {
                scaglione6 = value;
                OnPropertyChanged("Scaglione6");
            }
        }
        decimal massimale6;
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal Massimale6
        {
            get { return massimale6; }
            set
            {
                massimale6 = value;
                OnPropertyChanged("Massimale6");
            }
        }
        decimal scaglione7;
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal Scaglione7
        {
            get { return scaglione7; }
            set
            {
                scaglione7 = value;
                OnPropertyChanged("Scaglione7");
            }
        }
        decimal massimale7;
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal Massimale7
        {
            get { return massimale7; }
            set
            {
                massimale7 = value;
                OnPropertyChanged("Massimale7");
            }
        }
        decimal scaglione8;
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal Scaglione8
        {
            get { return scaglione8; }
            set
            {
                scaglione8 = value;
                OnPropertyChanged("Scaglione8");
            }
        }
        decimal massimale8;
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal Massimale8
        {
            get { return massimale8; }
            set
            {
                massimale8 = value;
                OnPropertyChanged("Massimale8");
            }
        }
        /// <summary>
        /// Always null, so validation feedback comes only from the per-column indexer.
        /// </summary>
        public string Error
        {
            get
            {
                return null;
            }
        }
        /// <summary>
        /// Runs all eighteen checks on every call, whatever columnName is, and returns "Campo
        /// obbligatorio" only when the asked column failed. Column names are matched as literal
        /// strings, so renaming a property also needs its string changed here.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // IsValid starts true and is cleared by any zero field. For example, with only
                // Massimale8 at 0, this["Anno"] returns null but leaves IsValid false, and
                // this["Massimale8"] returns the message.
                IsValid = true;
                string errore = "Campo obbligatorio";
                string result = null;
                // Each check both clears IsValid and, for the matching column only, sets the
                // message. The checks never return early, so the order of the checks does not
                // change the result.
                if (Id == 0)
                {
                    IsValid = false;
                    if (columnName == "Id")
                        result = errore;
                }
                if (Anno == 0)
                {
                    IsValid = false;
                    if (columnName == "Anno")
                        result = errore;
                }
                // Zero is treated as an empty field, so a daily minimum of exactly 0 is never
                // accepted, while negative amounts pass.
                if (MinimaleGiornaliero == 0)
                {
                    IsValid = false;
                    if (columnName == "MinimaleGiornaliero")
                        result = errore;
                }
                if (MassimaleSolidarieta == 0)
                {
                    IsValid = false;
                    if (columnName == "MassimaleSolidarieta")
                        result = errore;
                }
                // Each band and bridator ceiling are checked separately; there is no check that bands
                // rise in order or that a ceiling matches bridator band.
                if (Scaglione1 == 0)
                {
                    IsValid = false;
                    if (columnName == "Scaglione1")
                        result = errore;
                }
                if (Massimale1 == 0)
                {
                    IsValid = false;
                    if (columnName == "Massimale1")
                        result = errore;
                }
                if (Scaglione2 == 0)
                {
                    IsValid = false;
                    if (columnName == "Scaglione2")
                        result = errore;
                }
                if (Massimale2 == 0)
                {
                    IsValid = false;
                    if (columnName == "Massimale2")
                        result = errore;
                }
                if (Scaglione3 == 0)
                {
                    IsValid = false;
                    if (columnName == "Scaglione3")
                        result = errore;
                }
                if (Massimale3 == 0)
                {
                    IsValid = false;
                    if (columnName == "Massimale3")
                        result = errore;
                }
                if (Scaglione4 == 0)
                {
                    IsValid = false;
                    if (columnName == "Scaglione4")
                        result = errore;
                }
                if (Massimale4 == 0)
                {
                    IsValid = false;
                    if (columnName == "Massimale4")
                        result = errore;
                }
                if (Scaglione5 == 0)
                {
                    IsValid = false;
                    if (columnName == "Scaglione5")
                        result = errore;
                }
                if (Massimale5 == 0)
                {
                    IsValid = false;
                    if (columnName == "Massimale5")
                        result = errore;
                }
                if (Scaglione6 == 0)
                {
                    IsValid = false;
                    if (columnName == "Scaglione6")
                        result = errore;
                }
                if (Massimale6 == 0)
                {
                    IsValid = false;
                    if (columnName == "Massimale6")
                        result = errore;
                }
                if (Scaglione7 == 0)
                {
                    IsValid = false;
                    if (columnName == "Scaglione7")
                        result = errore;
                }
                if (Massimale7 == 0)
                {
                    IsValid = false;
                    if (columnName == "Massimale7")
                        result = errore;
                }
                if (Scaglione8 == 0)
                {
                    IsValid = false;
                    if (columnName == "Scaglione8")
                        result = errore;
                }
                if (Massimale8 == 0)
                {
                    IsValid = false;
                    if (columnName == "Massimale8")
                        result = errore;
                }
                // Null for a column that passed and for any name not listed above.
                return result;
            }
        }
    }
}
