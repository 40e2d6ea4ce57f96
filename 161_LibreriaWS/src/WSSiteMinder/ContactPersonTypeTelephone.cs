using System;
using System.CodeDom.Compiler;
using System.ComponentModel;
using System.Diagnostics;
using System.Xml.Serialization;

namespace LibreriaWS.WSSiteMinder
{
    [Serializable]
    [GeneratedCode("System.Xml", "4.8.9032.0")]
    [DebuggerStepThrough]
    [DesignerCategory("code")]
    [XmlType(AnonymousType = true, Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public class ContactPersonTypeTelephone : INotifyPropertyChanged
    {
        private PaymentCardTypeTelephoneShareSynchInd shareSynchIndField;

        private bool shareSynchIndFieldSpecified;

        private PaymentCardTypeTelephoneShareMarketInd shareMarketIndField;

        private bool shareMarketIndFieldSpecified;

        private string phoneLocationTypeField;

        private string phoneTechTypeField;

        private string phoneUseTypeField;

        private string countryAccessCodeField;

        private string areaCityCodeField;

        private string phoneNumberField;

        private string extensionField;

        private string pINField;

        private string remarkField;

        private bool formattedIndField;

        private bool formattedIndFieldSpecified;

        private bool defaultIndField;

        private bool defaultIndFieldSpecified;

        private string rPHField;

        [XmlAttribute]
        public PaymentCardTypeTelephoneShareSynchInd ShareSynchInd
        {
            get
            {
                return shareSynchIndField;
            }
            set
            {
                shareSynchIndField = value;
                RaisePropertyChanged("ShareSynchInd");
            }
        }

        [XmlIgnore]
        public bool ShareSynchIndSpecified
        {
            get
            {
                return shareSynchIndFieldSpecified;
            }
            set
            {
                shareSynchIndFieldSpecified = value;
                RaisePropertyChanged("ShareSynchIndSpecified");
            }
        }

        [XmlAttribute]
        public PaymentCardTypeTelephoneShareMarketInd ShareMarketInd
        {
            get
            {
                return shareMarketIndField;
            }
            set
            {
                shareMarketIndField = value;
                RaisePropertyChanged("ShareMarketInd");
            }
        }

        [XmlIgnore]
        public bool ShareMarketIndSpecified
        {
            get
            {
                return shareMarketIndFieldSpecified;
            }
            set
            {
                shareMarketIndFieldSpecified = value;
                RaisePropertyChanged("ShareMarketIndSpecified");
            }
        }

        [XmlAttribute]
        public string PhoneLocationType
        {
            get
            {
                return phoneLocationTypeField;
            }
            set
            {
                phoneLocationTypeField = value;
                RaisePropertyChanged("PhoneLocationType");
            }
        }

        [XmlAttribute]
        public string PhoneTechType
        {
            get
            {
                return phoneTechTypeField;
            }
            set
            {
                phoneTechTypeField = value;
                RaisePropertyChanged("PhoneTechType");
            }
        }

        [XmlAttribute]
        public string PhoneUseType
        {
            get
            {
                return phoneUseTypeField;
            }
            set
            {
                phoneUseTypeField = value;
                RaisePropertyChanged("PhoneUseType");
            }
        }

        [XmlAttribute]
        public string CountryAccessCode
        {
            get
            {
                return countryAccessCodeField;
            }
            set
            {
                countryAccessCodeField = value;
                RaisePropertyChanged("CountryAccessCode");
            }
        }

        [XmlAttribute]
        public string AreaCityCode
        {
            get
            {
                return areaCityCodeField;
            }
            set
            {
                areaCityCodeField = value;
                RaisePropertyChanged("AreaCityCode");
            }
        }

        [XmlAttribute]
        public string PhoneNumber
        {
            get
            {
                return phoneNumberField;
            }
            set
            {
                phoneNumberField = value;
                RaisePropertyChanged("PhoneNumber");
            }
        }

        [XmlAttribute]
        public string Extension
        {
            get
            {
                return extensionField;
            }
            set
            {
                extensionField = value;
                RaisePropertyChanged("Extension");
            }
        }

        [XmlAttribute]
        public string PIN
        {
            get
            {
                return pINField;
            }
            set
            {
                pINField = value;
                RaisePropertyChanged("PIN");
            }
        }

        [XmlAttribute]
        public string Remark
        {
            get
            {
                return remarkField;
            }
            set
            {
                remarkField = value;
                RaisePropertyChanged("Remark");
            }
        }

        [XmlAttribute]
        public bool FormattedInd
        {
            get
            {
                return formattedIndField;
            }
            set
            {
                formattedIndField = value;
                RaisePropertyChanged("FormattedInd");
            }
        }

        [XmlIgnore]
        public bool FormattedIndSpecified
        {
            get
            {
                return formattedIndFieldSpecified;
            }
            set
            {
                formattedIndFieldSpecified = value;
                RaisePropertyChanged("FormattedIndSpecified");
            }
        }

        [XmlAttribute]
        public bool DefaultInd
        {
            get
            {
                return defaultIndField;
            }
            set
            {
                defaultIndField = value;
                RaisePropertyChanged("DefaultInd");
            }
        }

        [XmlIgnore]
        public bool DefaultIndSpecified
        {
            get
            {
                return defaultIndFieldSpecified;
            }
            set
            {
                defaultIndFieldSpecified = value;
                RaisePropertyChanged("DefaultIndSpecified");
            }
        }

        [XmlAttribute]
        public string RPH
        {
            get
            {
                return rPHField;
            }
            set
            {
                rPHField = value;
                RaisePropertyChanged("RPH");
            }
        }

        public event PropertyChangedEventHandler PropertyChanged;

        protected void RaisePropertyChanged(string propertyName)
        {
            PropertyChangedEventHandler propertyChanged = this.PropertyChanged;
            if (propertyChanged != null)
            {
                propertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }
    }
}
