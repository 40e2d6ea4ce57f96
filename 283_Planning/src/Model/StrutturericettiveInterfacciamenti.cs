/*
 * Holds the settings a lodging structure uses to connect with outside services: keys, ids,
 * aliases, credentials and tokens, grouped by short prefixes. Every property writes its private
 * field and reports its name through the inherited OnPropertyChanged. Most string properties carry
 * a LunghezzaMax attribute with a length limit. Validation goes through IDataErrorInfo. The
 * indexer looks only at IdStruttura and, as a side effect, resets the inherited IsValid flag on
 * each call.
 */
using Libreria;
using System;
using System.ComponentModel;

namespace Planning.Model
{
    public  class StrutturericettiveInterfacciamenti : ZENRELORModel,IDataErrorInfo
    {
        private int id;
        public int Id
        {
            get { return id; }
            set {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }
        private int idstruttura;
        public int IdStruttura
        {
            get { return idstruttura; }
            set {
                idstruttura = value;
                OnPropertyChanged(nameof(IdStruttura));
            }
        }
        private string? tipo;
        [LunghezzaMax(2)]
        public string? Tipo
        {
            get { return tipo; }
            set {
                tipo = value;
                OnPropertyChanged(nameof(Tipo));
            }
        }
        private string? privatekeypassportscan;
        [LunghezzaMax(50)]
        public string? PrivateKeyPassportScan
        {
            get { return privatekeypassportscan; }
            set {
                privatekeypassportscan = value;
                OnPropertyChanged(nameof(PrivateKeyPassportScan));
            }
        }
        private string? publickeypassportscan;
        [LunghezzaMax(50)]
        public string? PublicKeyPassportScan
        {
            get { return publickeypassportscan; }
            set {
                publickeypassportscan = value;
                OnPropertyChanged(nameof(PublicKeyPassportScan));
            }
        }
        /// <summary>
        /// Numeric and nullable, so it has no LunghezzaMax; null means not set and is distinct from
        /// 0.
        /// </summary>
        private int? potipo;

        public int? POTipo
        {
            get { return potipo; }
            set {
                potipo = value;
                OnPropertyChanged(nameof(POTipo));
            }
        }
        private string? poid;
        [LunghezzaMax(20)]
        public string? POId
        {
            get { return poid; }
            set {
                poid = value;
                OnPropertyChanged(nameof(POId));
            }
        }
        private string? poalias;
        [LunghezzaMax(30)]
        public string? POAlias
        {
            get { return poalias; }
            set {
                poalias = value;
                OnPropertyChanged(nameof(POAlias));
            }
        }
        private string? pochiavesegreta;
        [LunghezzaMax(100)]
        public string? POChiaveSegreta
        {
            get { return pochiavesegreta; }
            set {
                pochiavesegreta = value;
                OnPropertyChanged(nameof(POChiaveSegreta));
            }
        }
        private string? pocredentials;
        [LunghezzaMax(50)]
        public string? POCredentials
        {
            get { return pocredentials; }
            set {
                pocredentials = value;
                OnPropertyChanged(nameof(POCredentials));
            }
        }
        /// <summary>
        /// Not declared nullable, unlike the other text settings, though it starts as null until
        /// assigned.
        /// </summary>
        private string idurw;
        [LunghezzaMax(50)]
        public string IdURW
        {
            get { return idurw; }
            set {
                idurw = value;
                OnPropertyChanged(nameof(IdURW));
            }
        }
        private int? owneridfacilecheckin;

        public int? owneridFacileCheckin
        {
            get { return owneridfacilecheckin; }
            set {
                owneridfacilecheckin = value;
                OnPropertyChanged(nameof(owneridFacileCheckin));
            }
        }
        private string? pwdfacilecheckin;
        [LunghezzaMax(50)]
        public string? pwdFacileCheckin
        {
            get { return pwdfacilecheckin; }
            set {
                pwdfacilecheckin = value;
                OnPropertyChanged(nameof(pwdFacileCheckin));
            }
        }
        private string? userfacilecheckin;
        [LunghezzaMax(50)]
        public string? userFacileCheckin 
        {
            get { return userfacilecheckin; }
            set {
                userfacilecheckin = value;
                OnPropertyChanged(nameof(userFacileCheckin));
            }
        }
        private string? authtokenhoau;
        [LunghezzaMax(50)]
        public string? authTokenHoau 
        {
            get { return authtokenhoau; }
            set {
                authtokenhoau = value;
                OnPropertyChanged(nameof(authTokenHoau));
            }
        }
        private string? useridhoau;
        [LunghezzaMax(50)]
        public string? userIdHoau 
        {
            get { return useridhoau; }
            set {
                useridhoau = value;
                OnPropertyChanged(nameof(userIdHoau));
            }
        }
        /// <summary>
        /// A nullable flag: true, false, or null when not set.
        /// </summary>
        private bool? swtiger;

        public bool? swTiger
        {
            get { return swtiger; }
            set {
                swtiger = value;
                OnPropertyChanged(nameof(swTiger));
            }
        }


        /// <summary>
        /// The object-level error is always null; all messages come from the per-column indexer.
        /// </summary>
        public string Error => null;

        /// <summary>
        /// Called with a property name; it returns an error text for that column, or null when that
        /// column has none.
        /// </summary>
        public string this[string columnName]
        {
            get {

                // IsValid is reset first, so it reflects only the current check. A lookup for any
                // column rewrites it, not just a lookup for IdStruttura.
                IsValid = true;
                const string _ErrRequired = "Campo obbligatorio";

                String? Result = null;
                // An IdStruttura of 0 counts as missing. For example, with IdStruttura 0, asking
                // for "Tipo" returns null yet leaves IsValid false, while asking for "IdStruttura"
                // returns "Campo obbligatorio". With IdStruttura 5, every column returns null and
                // IsValid stays true.
                if (IdStruttura == 0)
                {
                    IsValid = false;
                    // The message goes only to the IdStruttura column, so only that field shows
                    // it.
                    if (columnName == "IdStruttura") Result = _ErrRequired;
                }

                return Result;
            }
        }
    }
}
