/*
 * Holds one structure's settings for outside services: keys, ids, credentials, tokens, a flag and
 * an IP address with a port. Each setter stores its value and then calls OnPropertyChanged with
 * the exact property name, including the lower-case-first names such as "owneridFacileCheckin".
 * Renaming a property means changing its string as well. The IDataErrorInfo indexer requires only
 * IdStruttura; every other field may stay empty.
 */
using Libreria;

namespace Arrivi.Model
{
    public class StrutturericettiveInterfacciamenti : ZENRELORModel, System.ComponentModel.IDataErrorInfo
    {
        #region Proprietà

        private int id;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        private int idstruttura;
        public int IdStruttura
        {
            get { return idstruttura; }
            set { idstruttura = value; OnPropertyChanged("IdStruttura"); }
        }

        private string tipo;
        /// <summary>
        /// Two characters at most; the other LunghezzaMax values here range from 20 to 100.
        /// </summary>
        [LunghezzaMax(2)]
        public string Tipo
        {
            get { return tipo; }
            set { tipo = value; OnPropertyChanged("Tipo"); }
        }

        private string privatekeypassportscan;
        [LunghezzaMax(50)]
        public string PrivateKeyPassportScan
        {
            get { return privatekeypassportscan; }
            set { privatekeypassportscan = value; OnPropertyChanged("PrivateKeyPassportScan"); }
        }

        private string publickeypassportscan;
        [LunghezzaMax(50)]
        public string PublicKeyPassportScan
        {
            get { return publickeypassportscan; }
            set { publickeypassportscan = value; OnPropertyChanged("PublicKeyPassportScan"); }
        }


        private int? potipo;
        public int? POTipo
        {
            get { return potipo; }
            set { potipo = value; OnPropertyChanged("POTipo"); }
        }

        private string poid;
        [LunghezzaMax(20)]
        public string POId
        {
            get { return poid; }
            set { poid = value; OnPropertyChanged("POId"); }
        }

        private string poalias;
        [LunghezzaMax(30)]
        public string POAlias
        {
            get { return poalias; }
            set { poalias = value; OnPropertyChanged("POAlias"); }
        }

        private string pochiavesegreta;
        [LunghezzaMax(100)]
        public string POChiaveSegreta
        {
            get { return pochiavesegreta; }
            set { pochiavesegreta = value; OnPropertyChanged("POChiaveSegreta"); }
        }


        private string pocredentials;
        [LunghezzaMax(50)]
        public string POCredentials
        {
            get { return pocredentials; }
            set { pocredentials = value; OnPropertyChanged("POCredentials"); }
        }


        private string idurw;
        [LunghezzaMax(50)]
        public string IdURW
        {
            get { return idurw; }
            set { idurw = value; OnPropertyChanged("IdURW"); }
        }


        /// <summary>
        /// Nullable, unlike IdStruttura, so an unset owner id stays null rather than 0.
        /// </summary>
        private int? owneridfacilecheckin;
        public int? owneridFacileCheckin
        {
            get { return owneridfacilecheckin; }
            set { owneridfacilecheckin = value; OnPropertyChanged("owneridFacileCheckin"); }
        }


        private string pwdfacilecheckin;
        [LunghezzaMax(50)]
        public string pwdFacileCheckin
        {
            get { return pwdfacilecheckin; }
            set { pwdfacilecheckin = value; OnPropertyChanged("pwdFacileCheckin"); }
        }


        private string userfacilecheckin;
        [LunghezzaMax(50)]
        public string userFacileCheckin
        {
            get { return userfacilecheckin; }
            set { userfacilecheckin = value; OnPropertyChanged("userFacileCheckin"); }
        }


        private string authtokenhoau;
        [LunghezzaMax(50)]
        public string authTokenHoau
        {
            get { return authtokenhoau; }
            set { authtokenhoau = value; OnPropertyChanged("authTokenHoau"); }
        }


        private string useridhoau;
        [LunghezzaMax(50)]
        public string userIdHoau
        {
            get { return useridhoau; }
            set { useridhoau = value; OnPropertyChanged("userIdHoau"); }
        }


        /// <summary>
        /// A nullable bool has three states: null (never set), true and false.
        /// </summary>
        private bool? swtiger ;
        public bool? swTiger
        {
            get { return swtiger; }
            set { swtiger = value; OnPropertyChanged("swTiger"); }
        }


        /// <summary>
        /// The IP address is held as free text, and the port is a nullable int stored separately.
        /// Nothing here checks their format or range.
        /// </summary>
        private string roindirizzoip;
        public string ROIndirizzoIP
        {
            get { return roindirizzoip; }
            set { roindirizzoip = value; OnPropertyChanged("ROIndirizzoIP"); }
        }


        private int? roporta;
        public int? ROPorta
        {
            get { return roporta; }
            set { roporta = value; OnPropertyChanged("ROPorta"); }
        }


        #endregion

        #region Validazione

        /// <summary>
        /// Always null; problems are reported only per column.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        public string this[string columnName]
        {
            get
            {
                // Resetting IsValid before the single check means each query leaves it describing
                // only IdStruttura. Asking for any other column returns null and still updates
                // IsValid.
                IsValid = true;
                string messaggio = "Campo obbligatorio";
                string errore = null;

     
                // 0 is the default for an int, so a structure that was never assigned fails here.
                if (this.IdStruttura == 0)
                {
                    IsValid = false;
                    if (columnName == "IdStruttura") errore = messaggio;
                }

                return errore;
            }
        }

        #endregion
    }
}
