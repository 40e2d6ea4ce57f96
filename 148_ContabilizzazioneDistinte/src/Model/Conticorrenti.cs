/*
 * Keeps a bank account's fields behind setters that each raise a change notification, and reports
 * required-field errors through IDataErrorInfo. Validation runs inside the column indexer, which
 * also resets and updates the inherited IsValid flag on each lookup.
 */
using Libreria;
using System.ComponentModel;

namespace ContabilizzazioneDistinte.Model
{
    /// <summary>
    /// Bank account with a credit-line limit (castelletto), bridator usage and remainder; raises change
    /// notifications for binding.
    /// </summary>
    public class Conticorrenti : ZENRELORModel, IDataErrorInfo
    {
        private int id = default;
        public int Id
        {
            get { return id; }
            // Each setter passes the property name as a string literal, so renaming a property
            // means updating that literal too, or listeners stop matching the name.
            set { id = value; OnPropertyChanged("Id"); }
        }

        private int idanagrafica = default;
        public int IdAnagrafica
        {
            get { return idanagrafica; }
            set { idanagrafica = value; OnPropertyChanged("IdAnagrafica"); }
        }

        private string? iban = default;
        [LunghezzaMax(27)]
        public string? Iban
        {
            get { return iban; }
            set { iban = value; OnPropertyChanged("Iban"); }
        }

        private bool? swpredefinito = default;
        public bool? swPredefinito
        {
            get { return swpredefinito; }
            set { swpredefinito = value; OnPropertyChanged("swPredefinito"); }
        }

        private string? intestatario = default;
        [LunghezzaMax(30)]
        public string? Intestatario
        {
            get { return intestatario; }
            set { intestatario = value; OnPropertyChanged("Intestatario"); }
        }

        private string? swift = null;
        [LunghezzaMax(11)]
        public string? Swift
        {
            get { return swift; }
            set { swift = value; OnPropertyChanged("Swift"); }
        }

        private string? bic = null;
        [LunghezzaMax(11)]
        public string? Bic
        {
            get { return bic; }
            set { bic = value; OnPropertyChanged("Bic"); }
        }

        private decimal? importocastelletto = default;
        [CifreIntere(6), CifreDecimali(2)]
        public decimal? ImportoCastelletto
        {
            get { return importocastelletto; }
            set { importocastelletto = value; OnPropertyChanged("ImportoCastelletto"); }
        }

        public string Error
        {
            // Error always returns null, so per-field messages come only from the indexer below.
            get { return null; }
        }
        public string this[string columnName]
        {
            get
            {
                // IsValid is reset on every lookup and then reflects all rules, not only the
                // requested column; for example, IdAnagrafica 0 with Iban set, queried for "Iban",
                // returns null yet leaves IsValid false.
                IsValid = true;
                string Msg = "Campo obbligatorio";
                string se = null;

                if (IdAnagrafica == 0)
                {
                    IsValid = false;
                    // The message is returned only when the failing field matches columnName, so
                    // each bound field shows just its own error.
                    if (columnName == "IdAnagrafica")
                        se = Msg;
                }
                // IsNullOrEmpty treats both null and an empty string as missing, while a
                // whitespace-only value still passes.
                if (String.IsNullOrEmpty(Iban))
                {
                    IsValid = false;
                    if (columnName == "Iban")
                        se = Msg;
                }
                return se;
            }
        }

        private string? banca = default;

        public string? Banca
        {
            get { return banca; }
            set { banca = value; OnPropertyChanged("Banca"); }
        }

        private decimal? utilizzocastelletto = default;
        public decimal? UtilizzoCastelletto
        {
            get { return utilizzocastelletto; }
            set { utilizzocastelletto = value; OnPropertyChanged("UtilizzoCastelletto"); }
        }

        /// <summary>
        /// Unlike the usage and the limit, the remainder is a non-nullable decimal that starts at
        /// 0, and nothing in this class derives it from the other two.
        /// </summary>
        private decimal residuocastelletto = default;
        public decimal ResiduoCastelletto
        {
            get { return residuocastelletto; }
            set { residuocastelletto = value; OnPropertyChanged("ResiduoCastelletto"); }
        }
    }
}
