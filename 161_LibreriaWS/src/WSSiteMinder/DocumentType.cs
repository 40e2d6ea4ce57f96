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
    [XmlType(Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public class DocumentType : INotifyPropertyChanged
    {
        private object itemField;
        private string[] docLimitationsField;
        private string[] additionalPersonNamesField;
        private TravelArrangerTypeShareSynchInd shareSynchIndField;
        private bool shareSynchIndFieldSpecified;
        private TravelArrangerTypeShareMarketInd shareMarketIndField;
        private bool shareMarketIndFieldSpecified;
        private string docIssueAuthorityField;
        private string docIssueLocationField;
        private string docIDField;
        private string docTypeField;
        private DocumentTypeGender genderField;
        private bool genderFieldSpecified;
        private System.DateTime birthDateField;
        private bool birthDateFieldSpecified;
        private System.DateTime effectiveDateField;
        private bool effectiveDateFieldSpecified;
        private System.DateTime expireDateField;
        private bool expireDateFieldSpecified;
        private bool expireDateExclusiveIndicatorField;
        private bool expireDateExclusiveIndicatorFieldSpecified;
        private string docIssueStateProvField;
        private string docIssueCountryField;
        private string birthCountryField;
        private string birthPlaceField;
        private string docHolderNationalityField;
        private string contactNameField;
        private DocumentTypeHolderType holderTypeField;
        private bool holderTypeFieldSpecified;
        private string remarkField;
        private string postalCodeField;

        [XmlElement("DocHolderFormattedName", typeof(PersonNameType), Order = 0)]
        [XmlElement("DocHolderName", typeof(string), Order = 0)]
        public object Item
        {
            get
            {
                return itemField;
            }
            set
            {
                itemField = value;
                RaisePropertyChanged("Item");
            }
        }

        [XmlElement("DocLimitations", Order = 1)]
        public string[] DocLimitations
        {
            get
            {
                return docLimitationsField;
            }
            set
            {
                docLimitationsField = value;
                RaisePropertyChanged("DocLimitations");
            }
        }

        [XmlArray(Order = 2)]
        [XmlArrayItem("AdditionalPersonName", IsNullable = false)]
        public string[] AdditionalPersonNames
        {
            get
            {
                return additionalPersonNamesField;
            }
            set
            {
                additionalPersonNamesField = value;
                RaisePropertyChanged("AdditionalPersonNames");
            }
        }

        [XmlAttribute]
        public TravelArrangerTypeShareSynchInd ShareSynchInd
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
        public TravelArrangerTypeShareMarketInd ShareMarketInd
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
        public string DocIssueAuthority
        {
            get
            {
                return docIssueAuthorityField;
            }
            set
            {
                docIssueAuthorityField = value;
                RaisePropertyChanged("DocIssueAuthority");
            }
        }

        [XmlAttribute]
        public string DocIssueLocation
        {
            get
            {
                return docIssueLocationField;
            }
            set
            {
                docIssueLocationField = value;
                RaisePropertyChanged("DocIssueLocation");
            }
        }

        [XmlAttribute]
        public string DocID
        {
            get
            {
                return docIDField;
            }
            set
            {
                docIDField = value;
                RaisePropertyChanged("DocID");
            }
        }

        [XmlAttribute]
        public string DocType
        {
            get
            {
                return docTypeField;
            }
            set
            {
                docTypeField = value;
                RaisePropertyChanged("DocType");
            }
        }

        [XmlAttribute]
        public DocumentTypeGender Gender
        {
            get
            {
                return genderField;
            }
            set
            {
                genderField = value;
                RaisePropertyChanged("Gender");
            }
        }

        [XmlIgnore]
        public bool GenderSpecified
        {
            get
            {
                return genderFieldSpecified;
            }
            set
            {
                genderFieldSpecified = value;
                RaisePropertyChanged("GenderSpecified");
            }
        }

        [XmlAttribute(DataType = "date")]
        public System.DateTime BirthDate
        {
            get
            {
                return birthDateField;
            }
            set
            {
                birthDateField = value;
                RaisePropertyChanged("BirthDate");
            }
        }

        [XmlIgnore]
        public bool BirthDateSpecified
        {
            get
            {
                return birthDateFieldSpecified;
            }
            set
            {
                birthDateFieldSpecified = value;
                RaisePropertyChanged("BirthDateSpecified");
            }
        }

        [XmlAttribute(DataType = "date")]
        public System.DateTime EffectiveDate
        {
            get
            {
                return effectiveDateField;
            }
            set
            {
                effectiveDateField = value;
                RaisePropertyChanged("EffectiveDate");
            }
        }

        [XmlIgnore]
        public bool EffectiveDateSpecified
        {
            get
            {
                return effectiveDateFieldSpecified;
            }
            set
            {
                effectiveDateFieldSpecified = value;
                RaisePropertyChanged("EffectiveDateSpecified");
            }
        }

        [XmlAttribute(DataType = "date")]
        public System.DateTime ExpireDate
        {
            get
            {
                return expireDateField;
            }
            set
            {
                expireDateField = value;
                RaisePropertyChanged("ExpireDate");
            }
        }

        [XmlIgnore]
        public bool ExpireDateSpecified
        {
            get
            {
                return expireDateFieldSpecified;
            }
            set
            {
                expireDateFieldSpecified = value;
                RaisePropertyChanged("ExpireDateSpecified");
            }
        }

        [XmlAttribute]
        public bool ExpireDateExclusiveIndicator
        {
            get
            {
                return expireDateExclusiveIndicatorField;
            }
            set
            {
                expireDateExclusiveIndicatorField = value;
                RaisePropertyChanged("ExpireDateExclusiveIndicator");
            }
        }

        [XmlIgnore]
        public bool ExpireDateExclusiveIndicatorSpecified
        {
            get
            {
                return expireDateExclusiveIndicatorFieldSpecified;
            }
            set
            {
                expireDateExclusiveIndicatorFieldSpecified = value;
                RaisePropertyChanged("ExpireDateExclusiveIndicatorSpecified");
            }
        }

        [XmlAttribute]
        public string DocIssueStateProv
        {
            get
            {
                return docIssueStateProvField;
            }
            set
            {
                docIssueStateProvField = value;
                RaisePropertyChanged("DocIssueStateProv");
            }
        }

        [XmlAttribute]
        public string DocIssueCountry
        {
            get
            {
                return docIssueCountryField;
            }
            set
            {
                docIssueCountryField = value;
                RaisePropertyChanged("DocIssueCountry");
            }
        }

        [XmlAttribute]
        public string BirthCountry
        {
            get
            {
                return birthCountryField;
            }
            set
            {
                birthCountryField = value;
                RaisePropertyChanged("BirthCountry");
            }
        }

        [XmlAttribute]
        public string BirthPlace
        {
            get
            {
                return birthPlaceField;
            }
            set
            {
                birthPlaceField = value;
                RaisePropertyChanged("BirthPlace");
            }
        }

        [XmlAttribute]
        public string DocHolderNationality
        {
            get
            {
                return docHolderNationalityField;
            }
            set
            {
                docHolderNationalityField = value;
                RaisePropertyChanged("DocHolderNationality");
            }
        }

        [XmlAttribute]
        public string ContactName
        {
            get
            {
                return contactNameField;
            }
            set
            {
                contactNameField = value;
                RaisePropertyChanged("ContactName");
            }
        }

        [XmlAttribute]
        public DocumentTypeHolderType HolderType
        {
            get
            {
                return holderTypeField;
            }
            set
            {
                holderTypeField = value;
                RaisePropertyChanged("HolderType");
            }
        }

        [XmlIgnore]
        public bool HolderTypeSpecified
        {
            get
            {
                return holderTypeFieldSpecified;
            }
            set
            {
                holderTypeFieldSpecified = value;
                RaisePropertyChanged("HolderTypeSpecified");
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
        public string PostalCode
        {
            get
            {
                return postalCodeField;
            }
            set
            {
                postalCodeField = value;
                RaisePropertyChanged("PostalCode");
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
