using System.CodeDom.Compiler;
using System.ComponentModel;
using System.Xml.Serialization;
using System;
using System.Collections.Generic;
using System.Xml;

namespace ChannelManager.SimpleBooking.ModelPrenotazioni
{
    /// <remarks/>
    [GeneratedCodeAttribute("System.Xml", "4.0.30319.34234")]
    [SerializableAttribute()]
    [DesignerCategoryAttribute("code")]
    [XmlTypeAttribute(Namespace = "http://www.opentravel.org/OTA/2003/05")]
    [XmlRootAttribute(Namespace = "http://www.opentravel.org/OTA/2003/05", IsNullable = true)]
    public class DocumentType
    {

        private object itemField;

        private List<string> docLimitationsField;

        private List<string> additionalPersonNamesField;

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

        private string docIssueStateProvField;

        private string docIssueCountryField;

        private string birthCountryField;

        private string docHolderNationalityField;

        private string contactNameField;

        private DocumentTypeHolderType holderTypeField;

        private bool holderTypeFieldSpecified;

        public DocumentType()
        {
            this.additionalPersonNamesField = new List<string>();
            this.docLimitationsField = new List<string>();
        }

        [XmlElementAttribute("DocHolderFormattedName", typeof(PersonNameType))]
        [XmlElementAttribute("DocHolderName", typeof(string))]
        public object Item
        {
            get
            {
                return this.itemField;
            }
            set
            {
                this.itemField = value;
            }
        }

        /// <remarks/>
        [XmlElementAttribute("DocLimitations")]
        public List<string> DocLimitations
        {
            get
            {
                return this.docLimitationsField;
            }
            set
            {
                this.docLimitationsField = value;
            }
        }

        /// <remarks/>
        [XmlArrayItemAttribute("AdditionalPersonName", IsNullable = false)]
        public List<string> AdditionalPersonNames
        {
            get
            {
                return this.additionalPersonNamesField;
            }
            set
            {
                this.additionalPersonNamesField = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public TravelArrangerTypeShareSynchInd ShareSynchInd
        {
            get
            {
                return this.shareSynchIndField;
            }
            set
            {
                this.shareSynchIndField = value;
            }
        }

        /// <remarks/>
        [XmlIgnoreAttribute()]
        public bool ShareSynchIndSpecified
        {
            get
            {
                return this.shareSynchIndFieldSpecified;
            }
            set
            {
                this.shareSynchIndFieldSpecified = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public TravelArrangerTypeShareMarketInd ShareMarketInd
        {
            get
            {
                return this.shareMarketIndField;
            }
            set
            {
                this.shareMarketIndField = value;
            }
        }

        /// <remarks/>
        [XmlIgnoreAttribute()]
        public bool ShareMarketIndSpecified
        {
            get
            {
                return this.shareMarketIndFieldSpecified;
            }
            set
            {
                this.shareMarketIndFieldSpecified = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public string DocIssueAuthority
        {
            get
            {
                return this.docIssueAuthorityField;
            }
            set
            {
                this.docIssueAuthorityField = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public string DocIssueLocation
        {
            get
            {
                return this.docIssueLocationField;
            }
            set
            {
                this.docIssueLocationField = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public string DocID
        {
            get
            {
                return this.docIDField;
            }
            set
            {
                this.docIDField = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public string DocType
        {
            get
            {
                return this.docTypeField;
            }
            set
            {
                this.docTypeField = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public DocumentTypeGender Gender
        {
            get
            {
                return this.genderField;
            }
            set
            {
                this.genderField = value;
            }
        }

        /// <remarks/>
        [XmlIgnoreAttribute()]
        public bool GenderSpecified
        {
            get
            {
                return this.genderFieldSpecified;
            }
            set
            {
                this.genderFieldSpecified = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute(DataType = "date")]
        public System.DateTime BirthDate
        {
            get
            {
                return this.birthDateField;
            }
            set
            {
                this.birthDateField = value;
            }
        }

        /// <remarks/>
        [XmlIgnoreAttribute()]
        public bool BirthDateSpecified
        {
            get
            {
                return this.birthDateFieldSpecified;
            }
            set
            {
                this.birthDateFieldSpecified = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute(DataType = "date")]
        public System.DateTime EffectiveDate
        {
            get
            {
                return this.effectiveDateField;
            }
            set
            {
                this.effectiveDateField = value;
            }
        }

        /// <remarks/>
        [XmlIgnoreAttribute()]
        public bool EffectiveDateSpecified
        {
            get
            {
                return this.effectiveDateFieldSpecified;
            }
            set
            {
                this.effectiveDateFieldSpecified = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute(DataType = "date")]
        public System.DateTime ExpireDate
        {
            get
            {
                return this.expireDateField;
            }
            set
            {
                this.expireDateField = value;
            }
        }

        /// <remarks/>
        [XmlIgnoreAttribute()]
        public bool ExpireDateSpecified
        {
            get
            {
                return this.expireDateFieldSpecified;
            }
            set
            {
                this.expireDateFieldSpecified = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public string DocIssueStateProv
        {
            get
            {
                return this.docIssueStateProvField;
            }
            set
            {
                this.docIssueStateProvField = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public string DocIssueCountry
        {
            get
            {
                return this.docIssueCountryField;
            }
            set
            {
                this.docIssueCountryField = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public string BirthCountry
        {
            get
            {
                return this.birthCountryField;
            }
            set
            {
                this.birthCountryField = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public string DocHolderNationality
        {
            get
            {
                return this.docHolderNationalityField;
            }
            set
            {
                this.docHolderNationalityField = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public string ContactName
        {
            get
            {
                return this.contactNameField;
            }
            set
            {
                this.contactNameField = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public DocumentTypeHolderType HolderType
        {
            get
            {
                return this.holderTypeField;
            }
            set
            {
                this.holderTypeField = value;
            }
        }

        /// <remarks/>
        [XmlIgnoreAttribute()]
        public bool HolderTypeSpecified
        {
            get
            {
                return this.holderTypeFieldSpecified;
            }
            set
            {
                this.holderTypeFieldSpecified = value;
            }
        }
    }

    /// <remarks/>
    [GeneratedCodeAttribute("System.Xml", "4.0.30319.34234")]
    [SerializableAttribute()]
    [DesignerCategoryAttribute("code")]
    [XmlTypeAttribute(AnonymousType = true, Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public class CustomerTypeCustLoyalty
    {

        private string programIDField;

        private string membershipIDField;

        private string travelSectorField;

        private string rPHField;

        private List<string> vendorCodeField;

        public CustomerTypeCustLoyalty()
        {
            this.vendorCodeField = new List<string>();
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public string ProgramID
        {
            get
            {
                return this.programIDField;
            }
            set
            {
                this.programIDField = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public string MembershipID
        {
            get
            {
                return this.membershipIDField;
            }
            set
            {
                this.membershipIDField = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public string TravelSector
        {
            get
            {
                return this.travelSectorField;
            }
            set
            {
                this.travelSectorField = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public string RPH
        {
            get
            {
                return this.rPHField;
            }
            set
            {
                this.rPHField = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public List<string> VendorCode
        {
            get
            {
                return this.vendorCodeField;
            }
            set
            {
                this.vendorCodeField = value;
            }
        }
    }

    /// <remarks/>
    [GeneratedCodeAttribute("System.Xml", "4.0.30319.34234")]
    [SerializableAttribute()]
    [DesignerCategoryAttribute("code")]
    [XmlTypeAttribute(AnonymousType = true, Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public class ProfileTypeUserID : UniqueID_Type
    {

        private string pinNumberField;

        /// <remarks/>
        [XmlAttributeAttribute()]
        public string PinNumber
        {
            get
            {
                return this.pinNumberField;
            }
            set
            {
                this.pinNumberField = value;
            }
        }
    }

    /// <remarks/>
    [GeneratedCodeAttribute("System.Xml", "4.0.30319.34234")]
    [SerializableAttribute()]
    [DesignerCategoryAttribute("code")]
    [XmlTypeAttribute(Namespace = "http://www.opentravel.org/OTA/2003/05")]
    [XmlRootAttribute(Namespace = "http://www.opentravel.org/OTA/2003/05", IsNullable = true)]
    public class PreferencesType
    {

        private List<PreferencesTypePrefCollection> prefCollectionField;

        private TravelArrangerTypeShareSynchInd shareSynchIndField;

        private bool shareSynchIndFieldSpecified;

        private TravelArrangerTypeShareMarketInd shareMarketIndField;

        private bool shareMarketIndFieldSpecified;

        public PreferencesType()
        {
            this.prefCollectionField = new List<PreferencesTypePrefCollection>();
        }

        /// <remarks/>
        [XmlElementAttribute("PrefCollection")]
        public List<PreferencesTypePrefCollection> PrefCollection
        {
            get
            {
                return this.prefCollectionField;
            }
            set
            {
                this.prefCollectionField = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public TravelArrangerTypeShareSynchInd ShareSynchInd
        {
            get
            {
                return this.shareSynchIndField;
            }
            set
            {
                this.shareSynchIndField = value;
            }
        }

        /// <remarks/>
        [XmlIgnoreAttribute()]
        public bool ShareSynchIndSpecified
        {
            get
            {
                return this.shareSynchIndFieldSpecified;
            }
            set
            {
                this.shareSynchIndFieldSpecified = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public TravelArrangerTypeShareMarketInd ShareMarketInd
        {
            get
            {
                return this.shareMarketIndField;
            }
            set
            {
                this.shareMarketIndField = value;
            }
        }

        /// <remarks/>
        [XmlIgnoreAttribute()]
        public bool ShareMarketIndSpecified
        {
            get
            {
                return this.shareMarketIndFieldSpecified;
            }
            set
            {
                this.shareMarketIndFieldSpecified = value;
            }
        }
    }

    /// <remarks/>
    [GeneratedCodeAttribute("System.Xml", "4.0.30319.34234")]
    [SerializableAttribute()]
    [DesignerCategoryAttribute("code")]
    [XmlTypeAttribute(AnonymousType = true, Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public class PreferencesTypePrefCollection
    {

        private List<CommonPrefType> commonPrefField;

        private List<VehicleProfileRentalPrefType> vehicleRentalPrefField;

        private List<AirlinePrefType> airlinePrefField;

        private List<HotelPrefType> hotelPrefField;

        private List<OtherSrvcPrefType> otherSrvcPrefField;

        private TPA_ExtensionsType tPA_ExtensionsField;

        private TravelArrangerTypeShareSynchInd shareSynchIndField;

        private bool shareSynchIndFieldSpecified;

        private TravelArrangerTypeShareMarketInd shareMarketIndField;

        private bool shareMarketIndFieldSpecified;

        private string travelPurposeField;

        public PreferencesTypePrefCollection()
        {
            this.tPA_ExtensionsField = new TPA_ExtensionsType();
            this.otherSrvcPrefField = new List<OtherSrvcPrefType>();
            this.hotelPrefField = new List<HotelPrefType>();
            this.airlinePrefField = new List<AirlinePrefType>();
            this.vehicleRentalPrefField = new List<VehicleProfileRentalPrefType>();
            this.commonPrefField = new List<CommonPrefType>();
        }

        /// <remarks/>
        [XmlElementAttribute("CommonPref")]
        public List<CommonPrefType> CommonPref
        {
            get
            {
                return this.commonPrefField;
            }
            set
            {
                this.commonPrefField = value;
            }
        }

        /// <remarks/>
        [XmlElementAttribute("VehicleRentalPref")]
        public List<VehicleProfileRentalPrefType> VehicleRentalPref
        {
            get
            {
                return this.vehicleRentalPrefField;
            }
            set
            {
                this.vehicleRentalPrefField = value;
            }
        }

        /// <remarks/>
        [XmlElementAttribute("AirlinePref")]
        public List<AirlinePrefType> AirlinePref
        {
            get
            {
                return this.airlinePrefField;
            }
            set
            {
                this.airlinePrefField = value;
            }
        }

        /// <remarks/>
        [XmlElementAttribute("HotelPref")]
        public List<HotelPrefType> HotelPref
        {
            get
            {
                return this.hotelPrefField;
            }
            set
            {
                this.hotelPrefField = value;
            }
        }

        /// <remarks/>
        [XmlElementAttribute("OtherSrvcPref")]
        public List<OtherSrvcPrefType> OtherSrvcPref
        {
            get
            {
                return this.otherSrvcPrefField;
            }
            set
            {
                this.otherSrvcPrefField = value;
            }
        }

        /// <remarks/>
        public TPA_ExtensionsType TPA_Extensions
        {
            get
            {
                return this.tPA_ExtensionsField;
            }
            set
            {
                this.tPA_ExtensionsField = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public TravelArrangerTypeShareSynchInd ShareSynchInd
        {
            get
            {
                return this.shareSynchIndField;
            }
            set
            {
                this.shareSynchIndField = value;
            }
        }

        /// <remarks/>
        [XmlIgnoreAttribute()]
        public bool ShareSynchIndSpecified
        {
            get
            {
                return this.shareSynchIndFieldSpecified;
            }
            set
            {
                this.shareSynchIndFieldSpecified = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public TravelArrangerTypeShareMarketInd ShareMarketInd
        {
            get
            {
                return this.shareMarketIndField;
            }
            set
            {
                this.shareMarketIndField = value;
            }
        }

        /// <remarks/>
        [XmlIgnoreAttribute()]
        public bool ShareMarketIndSpecified
        {
            get
            {
                return this.shareMarketIndFieldSpecified;
            }
            set
            {
                this.shareMarketIndFieldSpecified = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public string TravelPurpose
        {
            get
            {
                return this.travelPurposeField;
            }
            set
            {
                this.travelPurposeField = value;
            }
        }
    }

    /// <remarks/>
    [GeneratedCodeAttribute("System.Xml", "4.0.30319.34234")]
    [SerializableAttribute()]
    [DesignerCategoryAttribute("code")]
    [XmlTypeAttribute(Namespace = "http://www.opentravel.org/OTA/2003/05")]
    [XmlRootAttribute(Namespace = "http://www.opentravel.org/OTA/2003/05", IsNullable = true)]
    public class CommonPrefType
    {

        private List<NamePrefType> namePrefField;

        private List<PhonePrefType> phonePrefField;

        private List<AddressPrefType> addressPrefField;

        private List<PaymentFormPrefType> paymentFormPrefField;

        private List<InterestPrefType> interestPrefField;

        private List<InsurancePrefType> insurancePrefField;

        private List<SeatingPrefType> seatingPrefField;

        private List<TicketDistribPrefType> ticketDistribPrefField;

        private List<MediaEntertainPrefType> mediaEntertainPrefField;

        private List<PetInfoPrefType> petInfoPrefField;

        private List<MealPrefType> mealPrefField;

        private List<LoyaltyPrefType> loyaltyPrefField;

        private List<SpecRequestPrefType> specRequestPrefField;

        private List<RelatedTravelerPrefType> relatedTravelerPrefField;

        private TPA_ExtensionsType tPA_ExtensionsField;

        private TravelArrangerTypeShareSynchInd shareSynchIndField;

        private bool shareSynchIndFieldSpecified;

        private TravelArrangerTypeShareMarketInd shareMarketIndField;

        private bool shareMarketIndFieldSpecified;

        private bool smokingAllowedField;

        private string primaryLangIDField;

        private string altLangIDField;

        public CommonPrefType()
        {
            this.tPA_ExtensionsField = new TPA_ExtensionsType();
            this.relatedTravelerPrefField = new List<RelatedTravelerPrefType>();
            this.specRequestPrefField = new List<SpecRequestPrefType>();
            this.loyaltyPrefField = new List<LoyaltyPrefType>();
            this.mealPrefField = new List<MealPrefType>();
            this.petInfoPrefField = new List<PetInfoPrefType>();
            this.mediaEntertainPrefField = new List<MediaEntertainPrefType>();
            this.ticketDistribPrefField = new List<TicketDistribPrefType>();
            this.seatingPrefField = new List<SeatingPrefType>();
            this.insurancePrefField = new List<InsurancePrefType>();
            this.interestPrefField = new List<InterestPrefType>();
            this.paymentFormPrefField = new List<PaymentFormPrefType>();
            this.addressPrefField = new List<AddressPrefType>();
            this.phonePrefField = new List<PhonePrefType>();
            this.namePrefField = new List<NamePrefType>();
            this.smokingAllowedField = false;
        }

        /// <remarks/>
        [XmlElementAttribute("NamePref")]
        public List<NamePrefType> NamePref
        {
            get
            {
                return this.namePrefField;
            }
            set
            {
                this.namePrefField = value;
            }
        }

        /// <remarks/>
        [XmlElementAttribute("PhonePref")]
        public List<PhonePrefType> PhonePref
        {
            get
            {
                return this.phonePrefField;
            }
            set
            {
                this.phonePrefField = value;
            }
        }

        /// <remarks/>
        [XmlElementAttribute("AddressPref")]
        public List<AddressPrefType> AddressPref
        {
            get
            {
                return this.addressPrefField;
            }
            set
            {
                this.addressPrefField = value;
            }
        }

        /// <remarks/>
        [XmlElementAttribute("PaymentFormPref")]
        public List<PaymentFormPrefType> PaymentFormPref
        {
            get
            {
                return this.paymentFormPrefField;
            }
            set
            {
                this.paymentFormPrefField = value;
            }
        }

        /// <remarks/>
        [XmlElementAttribute("InterestPref")]
        public List<InterestPrefType> InterestPref
        {
            get
            {
                return this.interestPrefField;
            }
            set
            {
                this.interestPrefField = value;
            }
        }

        /// <remarks/>
        [XmlElementAttribute("InsurancePref")]
        public List<InsurancePrefType> InsurancePref
        {
            get
            {
                return this.insurancePrefField;
            }
            set
            {
                this.insurancePrefField = value;
            }
        }

        /// <remarks/>
        [XmlElementAttribute("SeatingPref")]
        public List<SeatingPrefType> SeatingPref
        {
            get
            {
                return this.seatingPrefField;
            }
            set
            {
                this.seatingPrefField = value;
            }
        }

        /// <remarks/>
        [XmlElementAttribute("TicketDistribPref")]
        public List<TicketDistribPrefType> TicketDistribPref
        {
            get
            {
                return this.ticketDistribPrefField;
            }
            set
            {
                this.ticketDistribPrefField = value;
            }
        }

        /// <remarks/>
        [XmlElementAttribute("MediaEntertainPref")]
        public List<MediaEntertainPrefType> MediaEntertainPref
        {
            get
            {
                return this.mediaEntertainPrefField;
            }
            set
            {
                this.mediaEntertainPrefField = value;
            }
        }

        /// <remarks/>
        [XmlElementAttribute("PetInfoPref")]
        public List<PetInfoPrefType> PetInfoPref
        {
            get
            {
                return this.petInfoPrefField;
            }
            set
            {
                this.petInfoPrefField = value;
            }
        }

        /// <remarks/>
        [XmlElementAttribute("MealPref")]
        public List<MealPrefType> MealPref
        {
            get
            {
                return this.mealPrefField;
            }
            set
            {
                this.mealPrefField = value;
            }
        }

        /// <remarks/>
        [XmlElementAttribute("LoyaltyPref")]
        public List<LoyaltyPrefType> LoyaltyPref
        {
            get
            {
                return this.loyaltyPrefField;
            }
            set
            {
                this.loyaltyPrefField = value;
            }
        }

        /// <remarks/>
        [XmlElementAttribute("SpecRequestPref")]
        public List<SpecRequestPrefType> SpecRequestPref
        {
            get
            {
                return this.specRequestPrefField;
            }
            set
            {
                this.specRequestPrefField = value;
            }
        }

        /// <remarks/>
        [XmlElementAttribute("RelatedTravelerPref")]
        public List<RelatedTravelerPrefType> RelatedTravelerPref
        {
            get
            {
                return this.relatedTravelerPrefField;
            }
            set
            {
                this.relatedTravelerPrefField = value;
            }
        }

        /// <remarks/>
        public TPA_ExtensionsType TPA_Extensions
        {
            get
            {
                return this.tPA_ExtensionsField;
            }
            set
            {
                this.tPA_ExtensionsField = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public TravelArrangerTypeShareSynchInd ShareSynchInd
        {
            get
            {
                return this.shareSynchIndField;
            }
            set
            {
                this.shareSynchIndField = value;
            }
        }

        /// <remarks/>
        [XmlIgnoreAttribute()]
        public bool ShareSynchIndSpecified
        {
            get
            {
                return this.shareSynchIndFieldSpecified;
            }
            set
            {
                this.shareSynchIndFieldSpecified = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public TravelArrangerTypeShareMarketInd ShareMarketInd
        {
            get
            {
                return this.shareMarketIndField;
            }
            set
            {
                this.shareMarketIndField = value;
            }
        }

        /// <remarks/>
        [XmlIgnoreAttribute()]
        public bool ShareMarketIndSpecified
        {
            get
            {
                return this.shareMarketIndFieldSpecified;
            }
            set
            {
                this.shareMarketIndFieldSpecified = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        [DefaultValueAttribute(false)]
        public bool SmokingAllowed
        {
            get
            {
                return this.smokingAllowedField;
            }
            set
            {
                this.smokingAllowedField = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute(DataType = "language")]
        public string PrimaryLangID
        {
            get
            {
                return this.primaryLangIDField;
            }
            set
            {
                this.primaryLangIDField = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute(DataType = "language")]
        public string AltLangID
        {
            get
            {
                return this.altLangIDField;
            }
            set
            {
                this.altLangIDField = value;
            }
        }
    }

    /// <remarks/>
    [GeneratedCodeAttribute("System.Xml", "4.0.30319.34234")]
    [SerializableAttribute()]
    [DesignerCategoryAttribute("code")]
    [XmlTypeAttribute(Namespace = "http://www.opentravel.org/OTA/2003/05")]
    [XmlRootAttribute(Namespace = "http://www.opentravel.org/OTA/2003/05", IsNullable = true)]
    public class NamePrefType
    {

        private UniqueID_Type uniqueIDField;

        private PersonNameType personNameField;

        private PreferLevelType preferLevelField;

        public NamePrefType()
        {
            this.personNameField = new PersonNameType();
            this.uniqueIDField = new UniqueID_Type();
            this.preferLevelField = PreferLevelType.Preferred;
        }

        /// <remarks/>
        public UniqueID_Type UniqueID
        {
            get
            {
                return this.uniqueIDField;
            }
            set
            {
                this.uniqueIDField = value;
            }
        }

        /// <remarks/>
        public PersonNameType PersonName
        {
            get
            {
                return this.personNameField;
            }
            set
            {
                this.personNameField = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        [DefaultValueAttribute(PreferLevelType.Preferred)]
        public PreferLevelType PreferLevel
        {
            get
            {
                return this.preferLevelField;
            }
            set
            {
                this.preferLevelField = value;
            }
        }
    }

    /// <remarks/>
    [GeneratedCodeAttribute("System.Xml", "4.0.30319.34234")]
    [SerializableAttribute()]
    [DesignerCategoryAttribute("code")]
    [XmlTypeAttribute(Namespace = "http://www.opentravel.org/OTA/2003/05")]
    [XmlRootAttribute(Namespace = "http://www.opentravel.org/OTA/2003/05", IsNullable = true)]
    public class PhonePrefType
    {

        private PhonePrefTypeTelephone telephoneField;

        public PhonePrefType()
        {
            this.telephoneField = new PhonePrefTypeTelephone();
        }

        /// <remarks/>
        public PhonePrefTypeTelephone Telephone
        {
            get
            {
                return this.telephoneField;
            }
            set
            {
                this.telephoneField = value;
            }
        }
    }

    /// <remarks/>
    [GeneratedCodeAttribute("System.Xml", "4.0.30319.34234")]
    [SerializableAttribute()]
    [DesignerCategoryAttribute("code")]
    [XmlTypeAttribute(AnonymousType = true, Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public class PhonePrefTypeTelephone
    {

        private string rPHField;

        /// <remarks/>
        [XmlAttributeAttribute()]
        public string RPH
        {
            get
            {
                return this.rPHField;
            }
            set
            {
                this.rPHField = value;
            }
        }
    }

    /// <remarks/>
    [GeneratedCodeAttribute("System.Xml", "4.0.30319.34234")]
    [SerializableAttribute()]
    [DesignerCategoryAttribute("code")]
    [XmlTypeAttribute(Namespace = "http://www.opentravel.org/OTA/2003/05")]
    [XmlRootAttribute(Namespace = "http://www.opentravel.org/OTA/2003/05", IsNullable = true)]
    public class AddressPrefType
    {

        private AddressInfoType addressField;

        private TravelArrangerTypeShareSynchInd shareSynchIndField;

        private bool shareSynchIndFieldSpecified;

        private TravelArrangerTypeShareMarketInd shareMarketIndField;

        private bool shareMarketIndFieldSpecified;

        public AddressPrefType()
        {
            this.addressField = new AddressInfoType();
        }

        /// <remarks/>
        public AddressInfoType Address
        {
            get
            {
                return this.addressField;
            }
            set
            {
                this.addressField = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public TravelArrangerTypeShareSynchInd ShareSynchInd
        {
            get
            {
                return this.shareSynchIndField;
            }
            set
            {
                this.shareSynchIndField = value;
            }
        }

        /// <remarks/>
        [XmlIgnoreAttribute()]
        public bool ShareSynchIndSpecified
        {
            get
            {
                return this.shareSynchIndFieldSpecified;
            }
            set
            {
                this.shareSynchIndFieldSpecified = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public TravelArrangerTypeShareMarketInd ShareMarketInd
        {
            get
            {
                return this.shareMarketIndField;
            }
            set
            {
                this.shareMarketIndField = value;
            }
        }

        /// <remarks/>
        [XmlIgnoreAttribute()]
        public bool ShareMarketIndSpecified
        {
            get
            {
                return this.shareMarketIndFieldSpecified;
            }
            set
            {
                this.shareMarketIndFieldSpecified = value;
            }
        }
    }

    /// <remarks/>
    [GeneratedCodeAttribute("System.Xml", "4.0.30319.34234")]
    [SerializableAttribute()]
    [DesignerCategoryAttribute("code")]
    [XmlTypeAttribute(Namespace = "http://www.opentravel.org/OTA/2003/05")]
    [XmlRootAttribute(Namespace = "http://www.opentravel.org/OTA/2003/05", IsNullable = true)]
    public class PaymentFormPrefType
    {

        private PreferLevelType preferLevelField;

        private string rPHField;

        private string valueField;

        public PaymentFormPrefType()
        {
            this.preferLevelField = PreferLevelType.Preferred;
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        [DefaultValueAttribute(PreferLevelType.Preferred)]
        public PreferLevelType PreferLevel
        {
            get
            {
                return this.preferLevelField;
            }
            set
            {
                this.preferLevelField = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public string RPH
        {
            get
            {
                return this.rPHField;
            }
            set
            {
                this.rPHField = value;
            }
        }

        /// <remarks/>
        [XmlTextAttribute()]
        public string Value
        {
            get
            {
                return this.valueField;
            }
            set
            {
                this.valueField = value;
            }
        }
    }

    /// <remarks/>
    [GeneratedCodeAttribute("System.Xml", "4.0.30319.34234")]
    [SerializableAttribute()]
    [DesignerCategoryAttribute("code")]
    [XmlTypeAttribute(Namespace = "http://www.opentravel.org/OTA/2003/05")]
    [XmlRootAttribute(Namespace = "http://www.opentravel.org/OTA/2003/05", IsNullable = true)]
    public class InterestPrefType
    {

        private PreferLevelType preferLevelField;

        private string valueField;

        public InterestPrefType()
        {
            this.preferLevelField = PreferLevelType.Preferred;
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        [DefaultValueAttribute(PreferLevelType.Preferred)]
        public PreferLevelType PreferLevel
        {
            get
            {
                return this.preferLevelField;
            }
            set
            {
                this.preferLevelField = value;
            }
        }

        /// <remarks/>
        [XmlTextAttribute()]
        public string Value
        {
            get
            {
                return this.valueField;
            }
            set
            {
                this.valueField = value;
            }
        }
    }

    /// <remarks/>
    [GeneratedCodeAttribute("System.Xml", "4.0.30319.34234")]
    [SerializableAttribute()]
    [DesignerCategoryAttribute("code")]
    [XmlTypeAttribute(Namespace = "http://www.opentravel.org/OTA/2003/05")]
    [XmlRootAttribute(Namespace = "http://www.opentravel.org/OTA/2003/05", IsNullable = true)]
    public class InsurancePrefType
    {

        private PreferLevelType preferLevelField;

        private string rPHField;

        private string valueField;

        public InsurancePrefType()
        {
            this.preferLevelField = PreferLevelType.Preferred;
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        [DefaultValueAttribute(PreferLevelType.Preferred)]
        public PreferLevelType PreferLevel
        {
            get
            {
                return this.preferLevelField;
            }
            set
            {
                this.preferLevelField = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public string RPH
        {
            get
            {
                return this.rPHField;
            }
            set
            {
                this.rPHField = value;
            }
        }

        /// <remarks/>
        [XmlTextAttribute()]
        public string Value
        {
            get
            {
                return this.valueField;
            }
            set
            {
                this.valueField = value;
            }
        }
    }
}
