/*
 * Holds one facility's interface settings as bindable properties: an id, a facility id, a type
 * string, a list of extra terms, and several groups of credentials and identifiers. Each setter
 * stores the value and calls the base OnPropertyChanged with the property's name. There is no
 * comparison with the old value and no validation.
 */
using System;
using System.Collections.Generic;

namespace SchedeNotifica.Model
{
    public class StrutturericettiveInterfacciamenti:Libreria.ZENRELORModel
    {
        private Int32 id;
        public Int32 Id
        {
            get { return id; }
            set
            {
                id = value;
                base.OnPropertyChanged("Id");
            }
        }

        private Int32 idstruttura;
        public Int32 IdStruttura
        {
            get { return idstruttura; }
            set
            {
                idstruttura = value;
                base.OnPropertyChanged("IdStruttura");
            }
        }

        /// <summary>
        /// Tipo is free text; nothing here restricts its values.
        /// </summary>
        private String tipo;
        public String Tipo
        {
            get { return tipo; }
            set
            {
                tipo = value;
                base.OnPropertyChanged("Tipo");
            }
        }

        /// <summary>
        /// Null until assigned; replacing the list notifies, but changing bridator items does not.
        /// </summary>
        private List<String> terminiaggiuntivi;
        public List<String> TerminiAggiuntivi
        {
            get { return terminiaggiuntivi; }
            set
            {
                terminiaggiuntivi = value;
                base.OnPropertyChanged("TerminiAggiuntivi");
            }
        }

        /// <summary>
        /// The private and public key strings are independent fields; nothing ties one to the other
        /// or checks their format.
        /// </summary>
        private String privatekeypassportscan;
        public String PrivateKeyPassportScan
        {
            get { return privatekeypassportscan; }
            set
            {
                privatekeypassportscan = value;
                base.OnPropertyChanged("PrivateKeyPassportScan");
            }
        }

        private String publickeypassportscan;
        public String PublicKeyPassportScan
        {
            get { return publickeypassportscan; }
            set
            {
                publickeypassportscan = value;
                base.OnPropertyChanged("PublicKeyPassportScan");
            }
        }

        /// <summary>
        /// Nullable, unlike Id and IdStruttura, so an unset POTipo is null rather than 0.
        /// </summary>
        private Int32? potipo;
        public Int32? POTipo
        {
            get { return potipo; }
            set
            {
                potipo = value;
                base.OnPropertyChanged("POTipo");
            }
        }

        /// <summary>
        /// POId, POAlias, POChiaveSegreta and POCredentials are separate unvalidated strings, so
        /// any of them may be null while the others are set.
        /// </summary>
        private String poid;
        public String POId
        {
            get { return poid; }
            set
            {
                poid = value;
                base.OnPropertyChanged("POId");
            }
        }

        private String poalias;
        public String POAlias
        {
            get { return poalias; }
            set
            {
                poalias = value;
                base.OnPropertyChanged("POAlias");
            }
        }

        private String pochiavesegreta;
        public String POChiaveSegreta
        {
            get { return pochiavesegreta; }
            set
            {
                pochiavesegreta = value;
                base.OnPropertyChanged("POChiaveSegreta");
            }
        }

        private String pocredentials;
        public String POCredentials
        {
            get { return pocredentials; }
            set
            {
                pocredentials = value;
                base.OnPropertyChanged("POCredentials");
            }
        }

        private String idurw;
        public String IdURW
        {
            get { return idurw; }
            set
            {
                idurw = value;
                base.OnPropertyChanged("IdURW");
            }
        }

        /// <summary>
        /// Paired with pwdFacileCheckin below; these property names start in lowercase and their
        /// notification strings match that casing.
        /// </summary>
        private Int32? owneridfacilecheckin;
        public Int32? owneridFacileCheckin
        {
            get { return owneridfacilecheckin; }
            set
            {
                owneridfacilecheckin = value;
                base.OnPropertyChanged("owneridFacileCheckin");
            }
        }

        private String pwdfacilecheckin;
        public String pwdFacileCheckin
        {
            get { return pwdfacilecheckin; }
            set
            {
                pwdfacilecheckin = value;
                base.OnPropertyChanged("pwdFacileCheckin");
            }
        }
    }
}
