/*
 * Holds one property's interface settings for editing, and pairs bindable properties with
 * IDataErrorInfo validation. Each setter stores its value and then raises a notification using the
 * exact property name, including the lower-case names such as owneridFacileCheckin, so bindings
 * must use that same casing. The indexer validates only IdStruttura: every call resets IsValid,
 * then clears it when IdStruttura is zero. As a result, IsValid reflects the whole record after a
 * lookup on any column, while the message itself is returned only for the IdStruttura column.
 */
using Libreria;
using System.ComponentModel;
using System.Windows;

namespace Conto.Model
{
    public class StrutturericettiveInterfacciamenti : ZENRELORModel, IDataErrorInfo
    {
        int id;
        int idstruttura;
        string tipo;
        /// <summary>
        /// The key, secret, password and token fields are plain strings held in memory and exposed
        /// through public properties like every other field.
        /// </summary>
        string privatekeypassportscan;
        string publickeypassportscan;
        /// <summary>
        /// POTipo, ROPorta and owneridFacileCheckin are nullable ints, so an interface that is not
        /// configured can leave them null instead of zero.
        /// </summary>
        int? potipo;
        string poid;
        string poalias;
        string pochiavesegreta;
        string pocredentials;
        string idurw;
        int? owneridfacilecheckin;
        string pwdfacilecheckin;
        string userfacilecheckin;
        string authtokenhoau;
        string useridhoau;
        bool? swtiger;
        string roindirizzoip;
        int? roporta;

        public int Id 
        {
            get 
            {
                return id;
            }

            set 
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public int IdStruttura 
        {
            get 
            {
                return idstruttura;
            }

            set 
            {
                idstruttura = value;
                OnPropertyChanged("IdStruttura");
            }
        }
        /// <summary>
        /// The setter accepts any string; the LunghezzaMax(2) attribute is only a declaration on
        /// the property.
        /// </summary>
        [LunghezzaMax(2)]
        public string Tipo 
        {
            get 
            {
                return tipo;
            }

            set 
            {
                tipo = value;
                OnPropertyChanged("Tipo");
            }
        }
        [LunghezzaMax(50)]
        public string PrivateKeyPassportScan 
        {
            get 
            {
                return privatekeypassportscan;
            }

            set 
            {
                privatekeypassportscan = value;
                OnPropertyChanged("PrivateKeyPassportScan");
            }
        }
        [LunghezzaMax(50)]
        public string PublicKeyPassportScan 
        {
            get 
            {
                return publickeypassportscan;
            }

            set 
            {
                publickeypassportscan = value;
                OnPropertyChanged("PublicKeyPassportScan");
            }
        }
        public int? POTipo 
        {
            get 
            {
                return potipo;
            }

            set 
            {
                potipo = value;
                OnPropertyChanged("POTipo");
            }
        }
        [LunghezzaMax(20)]
        public string POId 
        {
            get 
            {
                return poid;
            }

            set 
            {
                poid = value;
                OnPropertyChanged("POId");
            }
        }
        [LunghezzaMax(30)]
        public string POAlias 
        {
            get 
            {
                return poalias;
            }

            set 
            {
                poalias = value;
                OnPropertyChanged("POAlias");
            }
        }
        [LunghezzaMax(100)]
        public string POChiaveSegreta 
        {
            get 
            {
                return pochiavesegreta;
            }

            set 
            {
                pochiavesegreta = value;
                OnPropertyChanged("POChiaveSegreta");
            }
        }
        [LunghezzaMax(50)]
        public string POCredentials 
        {
            get 
            {
                return pocredentials;
            }

            set 
            {
                pocredentials = value;
                OnPropertyChanged("POCredentials");
            }
        }
        [LunghezzaMax(50)]
        public string IdURW 
        {
            get 
            {
                return idurw;
            }

            set 
            {
                idurw = value;
                OnPropertyChanged("IdURW");
            }
        }
        /// <summary>
        /// The notification string matches this lower-case property name exactly; changing the name
        /// without changing the string breaks refresh for bindings on it.
        /// </summary>
        public int? owneridFacileCheckin 
        {
            get 
            {
                return owneridfacilecheckin;
            }

            set 
            {
                owneridfacilecheckin = value;
                OnPropertyChanged("owneridFacileCheckin");
            }
        }
        [LunghezzaMax(50)]
        public string pwdFacileCheckin 
        {
            get 
            {
                return pwdfacilecheckin;
            }

            set 
            {
                pwdfacilecheckin = value;
                OnPropertyChanged("pwdFacileCheckin");
            }
        }
        [LunghezzaMax(50)]
        public string userFacileCheckin 
        {
            get 
            {
                return userfacilecheckin;
            }

            set 
            {
                userfacilecheckin = value;
                OnPropertyChanged("userFacileCheckin");
            }
        }
        [LunghezzaMax(50)]
        public string authTokenHoau 
        {
            get 
            {
                return authtokenhoau;
            }

            set 
            {
                authtokenhoau = value;
                OnPropertyChanged("authTokenHoau");
            }
        }
        [LunghezzaMax(50)]
        public string userIdHoau 
        {
            get 
            {
                return useridhoau;
            }

            set 
            {
                useridhoau = value;
                OnPropertyChanged("userIdHoau");
            }
        }
        /// <summary>
        /// Being nullable, this has three states: null, true and false.
        /// </summary>
        public bool? swTiger 
        {
            get 
            {
                return swtiger;
            }

            set 
            {
                swtiger = value;
                OnPropertyChanged("swTiger");
            }
        }

        /// <summary>
        /// Unlike the other string settings, this one carries no LunghezzaMax attribute, and the
        /// setter does not check the address format.
        /// </summary>
        public string ROIndirizzoIP 
        {
            get 
            {
                return roindirizzoip;
            }

            set 
            {
                roindirizzoip = value;
                OnPropertyChanged("ROIndirizzoIP");
            }
        }

        /// <summary>
        /// Any int, including a negative one or one above 65535, is stored unchanged, and null
        /// leaves the port unset.
        /// </summary>
        public int? ROPorta 
        {
            get 
            {
                return roporta;
            }

            set 
            {
                roporta = value;
                OnPropertyChanged("ROPorta");
            }
        }

        #region Gestione errori
        /// <summary>
        /// Always null, so there is no record-level message; errors come only through the column
        /// indexer.
        /// </summary>
        public string Error => null;
        public string this[string columnName]
        {
            get
            {
                // Resetting IsValid first means each lookup recomputes it from scratch, rather
                // than keeping a failure from an earlier call.
                IsValid = true;
                string ErrorM = "Campo obbligatorio";
                string SessErr = null;

                // Zero is the default for an int that was never set, so a new record fails here.
                // For example, with IdStruttura 0, asking for "Tipo" returns null but leaves
                // IsValid false, while asking for "IdStruttura" returns "Campo obbligatorio".
                if (IdStruttura == 0)
                {
                    IsValid = false;
                    if (columnName == "IdStruttura")
                        SessErr = ErrorM;
                }

                // A null result tells the binding that the requested column has no error.
                return SessErr;
            }
        }
        #endregion
    }
}
