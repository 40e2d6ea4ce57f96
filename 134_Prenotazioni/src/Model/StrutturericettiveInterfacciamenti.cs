/*
 * Stores the settings of one integration linked by IdStruttura: its Id, a Tipo, a list of extra
 * terms, a key pair, a set of PO fields, an IdURW, and an owner id with a password. Each setter
 * stores the value and raises OnPropertyChanged with the property's name. The class holds data
 * only and calls no outside service.
 */
using Libreria;
using System.Collections.Generic;

namespace Prenotazioni.Model
{
    public class StrutturericettiveInterfacciamenti : ZENRELORModel
    {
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
        public string Tipo
        {
            get { return tipo; }
            set { tipo = value; OnPropertyChanged("Tipo"); }
        }
        /// <summary>
        /// TerminiAggiuntivi is a plain List, so only assigning a new list raises a notification.
        /// Adding or removing strings inside it raises nothing, and it is null until it is
        /// assigned.
        /// </summary>
        private System.Collections.Generic.List<string> terminiaggiuntivi;

        public System.Collections.Generic.List<string> TerminiAggiuntivi
        {
            get { return terminiaggiuntivi; }
            set { terminiaggiuntivi = value; OnPropertyChanged("TerminiAggiuntivi"); }
        }

        /// <summary>
        /// The key and secret properties keep their values as ordinary strings with no
        /// transformation in this class, so each value is returned in the same form it was stored.
        /// </summary>
        private string privatekeypassportscan;

        public string PrivateKeyPassportScan
        {
            get { return privatekeypassportscan; }
            set { privatekeypassportscan = value; OnPropertyChanged("PrivateKeyPassportScan"); }
        }

        private string publickeypassportscan;

        public string PublicKeyPassportScan
        {
            get { return publickeypassportscan; }
            set { publickeypassportscan = value; OnPropertyChanged("PublicKeyPassportScan"); }
        }

        /// <summary>
        /// POTipo and owneridFacileCheckin are nullable ints, so null marks an unset value distinct
        /// from 0.
        /// </summary>
        private int? potipo;

        public int? POTipo
        {
            get { return potipo; }
            set { potipo = value; OnPropertyChanged("POTipo"); }
        }

        private string poid;

        public string POId
        {
            get { return poid; }
            set { poid = value; OnPropertyChanged("POId"); }
        }

        private string poalias;

        public string POAlias
        {
            get { return poalias; }
            set { poalias = value; OnPropertyChanged("POAlias"); }
        }

        private string pochiavesegreta;

        public string POChiaveSegreta
        {
            get { return pochiavesegreta; }
            set { pochiavesegreta = value; OnPropertyChanged("POChiaveSegreta"); }
        }

        private string pocredentials;

        public string POCredentials
        {
            get { return pocredentials; }
            set { pocredentials = value; OnPropertyChanged("POCredentials"); }
        }

        private string idurw;

        public string IdURW
        {
            get { return idurw; }
            set { idurw = value; OnPropertyChanged("IdURW"); }
        }

        private int? owneridfacilecheckin;

        public int? owneridFacileCheckin
        {
            get { return owneridfacilecheckin; }
            set { owneridfacilecheckin = value; OnPropertyChanged("owneridFacileCheckin"); }
        }

        private string pwdfacilecheckin;

        public string pwdFacileCheckin
        {
            get { return pwdfacilecheckin; }
            set { pwdfacilecheckin = value; OnPropertyChanged("pwdFacileCheckin"); }
        }

    }
}
