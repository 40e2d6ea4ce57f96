namespace LibreriaWS.welbeza {
    [System.Serializable]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public class RateUploadType : System.ComponentModel.INotifyPropertyChanged {
        private RateUploadTypeBaseByGuestAmt[] baseByGuestAmtsField;
        private RateUploadTypeAdditionalGuestAmount[] additionalGuestAmountsField;
        private FeeType[] feesField;
        private GuaranteeType[] guaranteePoliciesField;
        private CancelPenaltiesType cancelPoliciesField;
        private RequiredPaymentsTypeGuaranteePayment[] paymentPoliciesField;
        private ParagraphType rateDescriptionField;
        private UniqueID_Type uniqueIDField;
        private RateUploadTypeMealsIncluded mealsIncludedField;
        private HotelAdditionalChargesType additionalChargesField;
        private string numberOfUnitsField;
        private TimeUnitType rateTimeUnitField;
        private bool rateTimeUnitFieldSpecified;
        private string unitMultiplierField;
        private string minGuestApplicableField;
        private string maxGuestApplicableField;
        private string ageQualifyingCodeField;
        private string minAgeField;
        private string maxAgeField;
        private TimeUnitType ageTimeUnitField;
        private bool ageTimeUnitFieldSpecified;
        private string minLOSField;
        private string maxLOSField;
        private DayOfWeekType stayOverDateField;
        private bool stayOverDateFieldSpecified;
        private string startField;
        private string durationField;
        private string endField;
        private bool monField;
        private bool monFieldSpecified;
        private bool tueField;
        private bool tueFieldSpecified;
        private bool wedsField;
        private bool wedsFieldSpecified;
        private bool thurField;
        private bool thurFieldSpecified;
        private bool friField;
        private bool friFieldSpecified;
        private bool satField;
        private bool satFieldSpecified;
        private bool sunField;
        private bool sunFieldSpecified;
        private string currencyCodeField;
        private string decimalPlacesField;
        private string rateTierField;
        [System.Xml.Serialization.XmlArray(Order = 0)]
        [System.Xml.Serialization.XmlArrayItem("BaseByGuestAmt", IsNullable = false)]
        public RateUploadTypeBaseByGuestAmt[] BaseByGuestAmts {
            get {
                return baseByGuestAmtsField;
            }
            set {
                baseByGuestAmtsField = value;
                RaisePropertyChanged("BaseByGuestAmts");
            }
        }
        [System.Xml.Serialization.XmlArray(Order = 1)]
        [System.Xml.Serialization.XmlArrayItem("AdditionalGuestAmount", IsNullable = false)]
        public RateUploadTypeAdditionalGuestAmount[] AdditionalGuestAmounts {
            get {
                return additionalGuestAmountsField;
            }
            set {
                additionalGuestAmountsField = value;
                RaisePropertyChanged("AdditionalGuestAmounts");
            }
        }
        [System.Xml.Serialization.XmlArray(Order = 2)]
        [System.Xml.Serialization.XmlArrayItem("Fee", IsNullable = false)]
        public FeeType[] Fees {
            get {
                return feesField;
            }
            set {
                feesField = value;
                RaisePropertyChanged("Fees");
            }
        }
        [System.Xml.Serialization.XmlArray(Order = 3)]
        [System.Xml.Serialization.XmlArrayItem("GuaranteePolicy", IsNullable = false)]
        public GuaranteeType[] GuaranteePolicies {
            get {
                return guaranteePoliciesField;
            }
            set {
                guaranteePoliciesField = value;
                RaisePropertyChanged("GuaranteePolicies");
            }
        }
        [System.Xml.Serialization.XmlElement(Order = 4)]
        public CancelPenaltiesType CancelPolicies {
            get {
                return cancelPoliciesField;
            }
            set {
                cancelPoliciesField = value;
                RaisePropertyChanged("CancelPolicies");
            }
        }
        [System.Xml.Serialization.XmlArray(Order = 5)]
        [System.Xml.Serialization.XmlArrayItem("GuaranteePayment", IsNullable = false)]
        public RequiredPaymentsTypeGuaranteePayment[] PaymentPolicies {
            get {
                return paymentPoliciesField;
            }
            set {
                paymentPoliciesField = value;
                RaisePropertyChanged("PaymentPolicies");
            }
        }
        [System.Xml.Serialization.XmlElement(Order = 6)]
        public ParagraphType RateDescription {
            get {
                return rateDescriptionField;
            }
            set {
                rateDescriptionField = value;
                RaisePropertyChanged("RateDescription");
            }
        }
        [System.Xml.Serialization.XmlElement(Order = 7)]
        public UniqueID_Type UniqueID {
            get {
                return uniqueIDField;
            }
            set {
                uniqueIDField = value;
                RaisePropertyChanged("UniqueID");
            }
        }
        [System.Xml.Serialization.XmlElement(Order = 8)]
        public RateUploadTypeMealsIncluded MealsIncluded {
            get {
                return mealsIncludedField;
            }
            set {
                mealsIncludedField = value;
                RaisePropertyChanged("MealsIncluded");
            }
        }
        [System.Xml.Serialization.XmlElement(Order = 9)]
        public HotelAdditionalChargesType AdditionalCharges {
            get {
                return additionalChargesField;
            }
            set {
                additionalChargesField = value;
                RaisePropertyChanged("AdditionalCharges");
            }
        }
        [System.Xml.Serialization.XmlAttribute(DataType = "integer")]
        public string NumberOfUnits {
            get {
                return numberOfUnitsField;
            }
            set {
                numberOfUnitsField = value;
                RaisePropertyChanged("NumberOfUnits");
            }
        }
        [System.Xml.Serialization.XmlAttribute]
        public TimeUnitType RateTimeUnit {
            get {
                return rateTimeUnitField;
            }
            set {
                rateTimeUnitField = value;
                RaisePropertyChanged("RateTimeUnit");
            }
        }
        [System.Xml.Serialization.XmlIgnore]
        public bool RateTimeUnitSpecified {
            get {
                return rateTimeUnitFieldSpecified;
            }
            set {
                rateTimeUnitFieldSpecified = value;
                RaisePropertyChanged("RateTimeUnitSpecified");
            }
        }
        [System.Xml.Serialization.XmlAttribute(DataType = "integer")]
        public string UnitMultiplier {
            get {
                return unitMultiplierField;
            }
            set {
                unitMultiplierField = value;
                RaisePropertyChanged("UnitMultiplier");
            }
        }
        [System.Xml.Serialization.XmlAttribute(DataType = "integer")]
        public string MinGuestApplicable {
            get {
                return minGuestApplicableField;
            }
            set {
                minGuestApplicableField = value;
                RaisePropertyChanged("MinGuestApplicable");
            }
        }
        [System.Xml.Serialization.XmlAttribute(DataType = "integer")]
        public string MaxGuestApplicable {
            get {
                return maxGuestApplicableField;
            }
            set {
                maxGuestApplicableField = value;
                RaisePropertyChanged("MaxGuestApplicable");
            }
        }
        [System.Xml.Serialization.XmlAttribute]
        public string AgeQualifyingCode {
            get {
                return ageQualifyingCodeField;
            }
            set {
                ageQualifyingCodeField = value;
                RaisePropertyChanged("AgeQualifyingCode");
            }
        }
        [System.Xml.Serialization.XmlAttribute(DataType = "integer")]
        public string MinAge {
            get {
                return minAgeField;
            }
            set {
                minAgeField = value;
                RaisePropertyChanged("MinAge");
            }
        }
        [System.Xml.Serialization.XmlAttribute(DataType = "integer")]
        public string MaxAge {
            get {
                return maxAgeField;
            }
            set {
                maxAgeField = value;
                RaisePropertyChanged("MaxAge");
            }
        }
        [System.Xml.Serialization.XmlAttribute]
        public TimeUnitType AgeTimeUnit {
            get {
                return ageTimeUnitField;
            }
            set {
                ageTimeUnitField = value;
                RaisePropertyChanged("AgeTimeUnit");
            }
        }
        [System.Xml.Serialization.XmlIgnore]
        public bool AgeTimeUnitSpecified {
            get {
                return ageTimeUnitFieldSpecified;
            }
            set {
                ageTimeUnitFieldSpecified = value;
                RaisePropertyChanged("AgeTimeUnitSpecified");
            }
        }
        [System.Xml.Serialization.XmlAttribute]
        public string MinLOS {
            get {
                return minLOSField;
            }
            set {
                minLOSField = value;
                RaisePropertyChanged("MinLOS");
            }
        }
        [System.Xml.Serialization.XmlAttribute]
        public string MaxLOS {
            get {
                return maxLOSField;
            }
            set {
                maxLOSField = value;
                RaisePropertyChanged("MaxLOS");
            }
        }
        [System.Xml.Serialization.XmlAttribute]
        public DayOfWeekType StayOverDate {
            get {
                return stayOverDateField;
            }
            set {
                stayOverDateField = value;
                RaisePropertyChanged("StayOverDate");
            }
        }
        [System.Xml.Serialization.XmlIgnore]
        public bool StayOverDateSpecified {
            get {
                return stayOverDateFieldSpecified;
            }
            set {
                stayOverDateFieldSpecified = value;
                RaisePropertyChanged("StayOverDateSpecified");
            }
        }
        [System.Xml.Serialization.XmlAttribute]
        public string Start {
            get {
                return startField;
            }
            set {
                startField = value;
                RaisePropertyChanged("Start");
            }
        }
        [System.Xml.Serialization.XmlAttribute]
        public string Duration {
            get {
                return durationField;
            }
            set {
                durationField = value;
                RaisePropertyChanged("Duration");
            }
        }
        [System.Xml.Serialization.XmlAttribute]
        public string End {
            get {
                return endField;
            }
            set {
                endField = value;
                RaisePropertyChanged("End");
            }
        }
        [System.Xml.Serialization.XmlAttribute]
        public bool Mon {
            get {
                return monField;
            }
            set {
                monField = value;
                RaisePropertyChanged("Mon");
            }
        }
        [System.Xml.Serialization.XmlIgnore]
        public bool MonSpecified {
            get {
                return monFieldSpecified;
            }
            set {
                monFieldSpecified = value;
                RaisePropertyChanged("MonSpecified");
            }
        }
        [System.Xml.Serialization.XmlAttribute]
        public bool Tue {
            get {
                return tueField;
            }
            set {
                tueField = value;
                RaisePropertyChanged("Tue");
            }
        }
        [System.Xml.Serialization.XmlIgnore]
        public bool TueSpecified {
            get {
                return tueFieldSpecified;
            }
            set {
                tueFieldSpecified = value;
                RaisePropertyChanged("TueSpecified");
            }
        }
        [System.Xml.Serialization.XmlAttribute]
        public bool Weds {
            get {
                return wedsField;
            }
            set {
                wedsField = value;
                RaisePropertyChanged("Weds");
            }
        }
        [System.Xml.Serialization.XmlIgnore]
        public bool WedsSpecified {
            get {
                return wedsFieldSpecified;
            }
            set {
                wedsFieldSpecified = value;
                RaisePropertyChanged("WedsSpecified");
            }
        }
        [System.Xml.Serialization.XmlAttribute]
        public bool Thur {
            get {
                return thurField;
            }
            set {
                thurField = value;
                RaisePropertyChanged("Thur");
            }
        }
        [System.Xml.Serialization.XmlIgnore]
        public bool ThurSpecified {
            get {
                return thurFieldSpecified;
            }
            set {
                thurFieldSpecified = value;
                RaisePropertyChanged("ThurSpecified");
            }
        }
        [System.Xml.Serialization.XmlAttribute]
        public bool Fri {
            get {
                return friField;
            }
            set {
                friField = value;
                RaisePropertyChanged("Fri");
            }
        }
        [System.Xml.Serialization.XmlIgnore]
        public bool FriSpecified {
            get {
                return friFieldSpecified;
            }
            set {
                friFieldSpecified = value;
                RaisePropertyChanged("FriSpecified");
            }
        }
        [System.Xml.Serialization.XmlAttribute]
        public bool Sat {
            get {
                return satField;
            }
            set {
                satField = value;
                RaisePropertyChanged("Sat");
            }
        }
        [System.Xml.Serialization.XmlIgnore]
        public bool SatSpecified {
            get {
                return satFieldSpecified;
            }
            set {
                satFieldSpecified = value;
                RaisePropertyChanged("SatSpecified");
            }
        }
        [System.Xml.Serialization.XmlAttribute]
        public bool Sun {
            get {
                return sunField;
            }
            set {
                sunField = value;
                RaisePropertyChanged("Sun");
            }
        }
        [System.Xml.Serialization.XmlIgnore]
        public bool SunSpecified {
            get {
                return sunFieldSpecified;
            }
            set {
                sunFieldSpecified = value;
                RaisePropertyChanged("SunSpecified");
            }
        }
        [System.Xml.Serialization.XmlAttribute]
        public string CurrencyCode {
            get {
                return currencyCodeField;
            }
            set {
                currencyCodeField = value;
                RaisePropertyChanged("CurrencyCode");
            }
        }
        [System.Xml.Serialization.XmlAttribute(DataType = "nonNegativeInteger")]
        public string DecimalPlaces {
            get {
                return decimalPlacesField;
            }
            set {
                decimalPlacesField = value;
                RaisePropertyChanged("DecimalPlaces");
            }
        }
        [System.Xml.Serialization.XmlAttribute]
        public string RateTier {
            get {
                return rateTierField;
            }
            set {
                rateTierField = value;
                RaisePropertyChanged("RateTier");
            }
        }
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = PropertyChanged;
            if (propertyChanged != null) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
        public RateUploadType() {
        }
    }
    [System.Serializable]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(AnonymousType = true, Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public class RateUploadTypeBaseByGuestAmt : TotalType {
        private ParagraphType[] numberOfGuestsDescriptionField;
        private string codeField;
        private string numberOfGuestsField;
        private string ageQualifyingCodeField;
        private string minAgeField;
        private string maxAgeField;
        private TimeUnitType ageTimeUnitField;
        private bool ageTimeUnitFieldSpecified;
        [System.Xml.Serialization.XmlElement("NumberOfGuestsDescription", Order = 0)]
        public ParagraphType[] NumberOfGuestsDescription {
            get {
                return numberOfGuestsDescriptionField;
            }
            set {
                numberOfGuestsDescriptionField = value;
                RaisePropertyChanged("NumberOfGuestsDescription");
            }
        }
        [System.Xml.Serialization.XmlAttribute]
        public string Code {
            get {
                return codeField;
            }
            set {
                codeField = value;
                RaisePropertyChanged("Code");
            }
        }
        [System.Xml.Serialization.XmlAttribute(DataType = "integer")]
        public string NumberOfGuests {
            get {
                return numberOfGuestsField;
            }
            set {
                numberOfGuestsField = value;
                RaisePropertyChanged("NumberOfGuests");
            }

        }
        [System.Xml.Serialization.XmlAttribute]
        public string AgeQualifyingCode {
            get {
                return ageQualifyingCodeField;
            }
            set {
                ageQualifyingCodeField = value;
                RaisePropertyChanged("AgeQualifyingCode");
            }
        }
        [System.Xml.Serialization.XmlAttribute(DataType = "integer")]
        public string MinAge {
            get {
                return minAgeField;
            }
            set {
                minAgeField = value;
                RaisePropertyChanged("MinAge");
            }
        }
        [System.Xml.Serialization.XmlAttribute(DataType = "integer")]
        public string MaxAge {
            get {
                return maxAgeField;
            }
            set {
                maxAgeField = value;
                RaisePropertyChanged("MaxAge");
            }
        }
        [System.Xml.Serialization.XmlAttribute]
        public TimeUnitType AgeTimeUnit {
            get {
                return ageTimeUnitField;
            }
            set {
                ageTimeUnitField = value;
                RaisePropertyChanged("AgeTimeUnit");
            }
        }
        [System.Xml.Serialization.XmlIgnore]
        public bool AgeTimeUnitSpecified {
            get {
                return ageTimeUnitFieldSpecified;
            }
            set {
                ageTimeUnitFieldSpecified = value;
                RaisePropertyChanged("AgeTimeUnitSpecified");
            }
        }
        public RateUploadTypeBaseByGuestAmt() {
        }
    }
}
