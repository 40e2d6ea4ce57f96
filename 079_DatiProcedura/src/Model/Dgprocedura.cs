/*
 * Bindable holder for one licence's password rules and cliente access data, moved between
 * DatiProceduraProvider and the view through DatiProceduraVVM. Each setter stores the value and
 * then calls the base OnPropertyChanged with the property's name, so bindings on that name
 * refresh; the string has to stay equal to the property name or the view will not update. Nullable
 * types mirror the entity columns, so null means no value was read or entered. Validation through
 * IDataErrorInfo never reports an error.
 */
using System.ComponentModel;

namespace DatiProcedura.Model
{
    public class Dgprocedura : Libreria.ZENRELORModel, IDataErrorInfo
    {
        /// <summary>
        /// Copied from the dgprocedura row for display; the provider finds the row to update by
        /// licence, never by this Id.
        /// </summary>
        int id;
        public int Id
        {
            get
            {
                return id;
            }
            set
            {
                id = value;
                base.OnPropertyChanged("Id");
            }
        }

        /// <summary>
        /// Byte range 0 to 255; null means not set.
        /// </summary>
        byte? lunghezzaminimapassword;
        public byte? LunghezzaMinimaPassword
        {
            get
            {
                return lunghezzaminimapassword;
            }
            set
            {
                lunghezzaminimapassword = value;
                base.OnPropertyChanged("LunghezzaMinimaPassword");
            }
        }

        /// <summary>
        /// This and the next three counts are treated by DatiProceduraVVM as active rules only when
        /// non-null and non-zero.
        /// </summary>
        byte? passwordletteremaiuscole;
        public byte? PasswordLettereMaiuscole
        {
            get
            {
                return passwordletteremaiuscole;
            }
            set
            {
                passwordletteremaiuscole = value;
                base.OnPropertyChanged("PasswordLettereMaiuscole");
            }
        }

        byte? passwordlettereminuscole;
        public byte? PasswordLettereMinuscole
        {
            get
            {
                return passwordlettereminuscole;
            }
            set
            {
                passwordlettereminuscole = value;
                base.OnPropertyChanged("PasswordLettereMinuscole");
            }
        }

        byte? passwordnumeri;
        public byte? PasswordNumeri
        {
            get
            {
                return passwordnumeri;
            }
            set
            {
                passwordnumeri = value;
                base.OnPropertyChanged("PasswordNumeri");
            }
        }

        byte? passwordcaratterispeciali;
        public byte? PasswordCaratteriSpeciali
        {
            get
            {
                return passwordcaratterispeciali;
            }
            set
            {
                passwordcaratterispeciali = value;
                base.OnPropertyChanged("PasswordCaratteriSpeciali");
            }
        }

        /// <summary>
        /// How many of the four rules must hold; DatiProceduraVVM refuses to save when this exceeds
        /// the active rule count, or when it is null or zero while any rule is active.
        /// </summary>
        byte? passwordminimoregole;
        public byte? PasswordMinimoRegole
        {
            get
            {
                return passwordminimoregole;
            }
            set
            {
                passwordminimoregole = value;
                base.OnPropertyChanged("PasswordMinimoRegole");
            }
        }

        /// <summary>
        /// The four code and password strings belong to the cliente row, not to dgprocedura, and
        /// stay null when GetDatiProcedura finds no cliente row.
        /// </summary>
        string codiceinternet;
        public string CodiceInternet
        {
            get
            {
                return codiceinternet;
            }
            set
            {
                codiceinternet = value;
                base.OnPropertyChanged("CodiceInternet");
            }
        }

        string passwordinternet;
        public string PasswordInternet
        {
            get
            {
                return passwordinternet;
            }
            set
            {
                passwordinternet = value;
                base.OnPropertyChanged("PasswordInternet");
            }
        }

        string codiceedotto;
        public string CodiceEdotto
        {
            get
            {
                return codiceedotto;
            }
            set
            {
                codiceedotto = value;
                base.OnPropertyChanged("CodiceEdotto");
            }
        }

        string passwordedotto;
        public string PasswordEdotto
        {
            get
            {
                return passwordedotto;
            }
            set
            {
                passwordedotto = value;
                base.OnPropertyChanged("PasswordEdotto");
            }
        }

        /// <summary>
        /// DatiProceduraVVM asks for confirmation only when this is exactly false; null is not
        /// treated as switched off.
        /// </summary>
        bool? swpasswordobbligatoria;
        public bool? swPasswordObbligatoria
        {
            get
            {
                return swpasswordobbligatoria;
            }
            set
            {
                swpasswordobbligatoria = value;
                base.OnPropertyChanged("swPasswordObbligatoria");
            }
        }

        bool? swlogaccessi;
        public bool? swLogAccessi
        {
            get
            {
                return swlogaccessi;
            }
            set
            {
                swlogaccessi = value;
                base.OnPropertyChanged("swLogAccessi");
            }
        }

        #region C4_Error_Info
        /// <summary>
        /// Returning null tells the binding engine the object as a whole has no error.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        /// <summary>
        /// Every column is reported valid: IsValid is set to true and null is returned, so no bound
        /// field ever shows an error and no rule is checked here.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string Empty = null;
                return Empty;
            }
        }
        #endregion   //IDataErrorInfo
    }
}
