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
    public class CustomerTypeCustLoyalty : INotifyPropertyChanged
    {
        private PaymentCardTypeCustLoyaltyShareSynchInd shareSynchIndField;

        private bool shareSynchIndFieldSpecified;

        private PaymentCardTypeCustLoyaltyShareMarketInd shareMarketIndField;

        private bool shareMarketIndFieldSpecified;

        private string programIDField;

        private string membershipIDField;

        private string travelSectorField;

        private string loyalLevelField;

        private string loyalLevelCodeField;

        private PaymentCardTypeCustLoyaltySingleVendorInd singleVendorIndField;

        private bool singleVendorIndFieldSpecified;

        private System.DateTime signupDateField;

        private bool signupDateFieldSpecified;

        private System.DateTime effectiveDateField;

        private bool effectiveDateFieldSpecified;

        private System.DateTime expireDateField;

        private bool expireDateFieldSpecified;

        private bool expireDateExclusiveIndicatorField;

        private bool expireDateExclusiveIndicatorFieldSpecified;

        private string rPHField;

        private string[] vendorCodeField;

        private bool primaryLoyaltyIndicatorField;

        private bool primaryLoyaltyIndicatorFieldSpecified;

        private string allianceLoyaltyLevelNameField;

        private string customerTypeField;

        private string customerValueField;

        private string remarkField;

        [XmlAttribute]
        public PaymentCardTypeCustLoyaltyShareSynchInd ShareSynchInd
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
        public PaymentCardTypeCustLoyaltyShareMarketInd ShareMarketInd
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
        public string ProgramID
        {
            get
            {
                return programIDField;
            }
            set
            {
                programIDField = value;
                RaisePropertyChanged("ProgramID");
            }
        }

        [XmlAttribute]
        public string MembershipID
        {
            get
            {
                return membershipIDField;
            }
            set
            {
                membershipIDField = value;
                RaisePropertyChanged("MembershipID");
            }
        }

        [XmlAttribute]
        public string TravelSector
        {
            get
            {
                return travelSectorField;
            }
            set
            {
                travelSectorField = value;
                RaisePropertyChanged("TravelSector");
            }
        }

        [XmlAttribute]
        public string LoyalLevel
        {
            get
            {
                return loyalLevelField;
            }
            set
            {
                loyalLevelField = value;
                RaisePropertyChanged("LoyalLevel");
            }
        }

        [XmlAttribute(DataType = "integer")]
        public string LoyalLevelCode
        {
            get
            {
                return loyalLevelCodeField;
            }
            set
            {
                loyalLevelCodeField = value;
                RaisePropertyChanged("LoyalLevelCode");
            }
        }

        [XmlAttribute]
        public PaymentCardTypeCustLoyaltySingleVendorInd SingleVendorInd
        {
            get
            {
                return singleVendorIndField;
            }
            set
            {
                singleVendorIndField = value;
                RaisePropertyChanged("SingleVendorInd");
            }
        }

        [XmlIgnore]
        public bool SingleVendorIndSpecified
        {
            get
            {
                return singleVendorIndFieldSpecified;
            }
            set
            {
                singleVendorIndFieldSpecified = value;
                RaisePropertyChanged("SingleVendorIndSpecified");
            }
        }

        [XmlAttribute(DataType = "date")]
        public System.DateTime SignupDate
        {
            get
            {
                return signupDateField;
            }
            set
            {
                signupDateField = value;
                RaisePropertyChanged("SignupDate");
            }
        }

        [XmlIgnore]
        public bool SignupDateSpecified
        {
            get
            {
                return signupDateFieldSpecified;
            }
            set
            {
                signupDateFieldSpecified = value;
                RaisePropertyChanged("SignupDateSpecified");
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

        [XmlAttribute]
        public string[] VendorCode
        {
            get
            {
                return vendorCodeField;
            }
            set
            {
                vendorCodeField = value;
                RaisePropertyChanged("VendorCode");
            }
        }

        [XmlAttribute]
        public bool PrimaryLoyaltyIndicator
        {
            get
            {
                return primaryLoyaltyIndicatorField;
            }
            set
            {
                primaryLoyaltyIndicatorField = value;
                RaisePropertyChanged("PrimaryLoyaltyIndicator");
            }
        }

        [XmlIgnore]
        public bool PrimaryLoyaltyIndicatorSpecified
        {
            get
            {
                return primaryLoyaltyIndicatorFieldSpecified;
            }
            set
            {
                primaryLoyaltyIndicatorFieldSpecified = value;
                RaisePropertyChanged("PrimaryLoyaltyIndicatorSpecified");
            }
        }

        [XmlAttribute]
        public string AllianceLoyaltyLevelName
        {
            get
            {
                return allianceLoyaltyLevelNameField;
            }
            set
            {
                allianceLoyaltyLevelNameField = value;
                RaisePropertyChanged("AllianceLoyaltyLevelName");
            }
        }

        [XmlAttribute]
        public string CustomerType
        {
            get
            {
                return customerTypeField;
            }
            set
            {
                customerTypeField = value;
                RaisePropertyChanged("CustomerType");
            }
        }

        [XmlAttribute]
        public string CustomerValue
        {
            get
            {
                return customerValueField;
            }
            set
            {
                customerValueField = value;
                RaisePropertyChanged("CustomerValue");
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
