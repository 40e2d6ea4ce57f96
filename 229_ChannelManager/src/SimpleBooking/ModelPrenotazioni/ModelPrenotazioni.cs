using System;
using System.CodeDom.Compiler;
using System.ComponentModel;
using System.Xml;
using System.Xml.Serialization;
namespace ChannelManager.SimpleBooking.ModelPrenotazioni {
    [GeneratedCodeAttribute("System.Xml", "4.0.30319.34234")]
    [SerializableAttribute()]
    [DesignerCategoryAttribute("code")]
    [XmlTypeAttribute(AnonymousType = true, Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public class DOW_RestrictionsTypeAvailableDaysOfWeek {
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

        /// <remarks/>
        [XmlAttributeAttribute()]
        public bool Mon {
            get {
                return this.monField;
            }
            set {
                this.monField = value;
            }
        }

        /// <remarks/>
        [XmlIgnoreAttribute()]
        public bool MonSpecified {
            get {
                return this.monFieldSpecified;
            }
            set {
                this.monFieldSpecified = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public bool Tue {
            get {
                return this.tueField;
            }
            set {
                this.tueField = value;
            }
        }

        /// <remarks/>
        [XmlIgnoreAttribute()]
        public bool TueSpecified {
            get {
                return this.tueFieldSpecified;
            }
            set {
                this.tueFieldSpecified = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public bool Weds {
            get {
                return this.wedsField;
            }
            set {
                this.wedsField = value;
            }
        }

        /// <remarks/>
        [XmlIgnoreAttribute()]
        public bool WedsSpecified {
            get {
                return this.wedsFieldSpecified;
            }
            set {
                this.wedsFieldSpecified = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public bool Thur {
            get {
                return this.thurField;
            }
            set {
                this.thurField = value;
            }
        }

        /// <remarks/>
        [XmlIgnoreAttribute()]
        public bool ThurSpecified {
            get {
                return this.thurFieldSpecified;
            }
            set {
                this.thurFieldSpecified = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public bool Fri {
            get {
                return this.friField;
            }
            set {
                this.friField = value;
            }
        }

        /// <remarks/>
        [XmlIgnoreAttribute()]
        public bool FriSpecified {
            get {
                return this.friFieldSpecified;
            }
            set {
                this.friFieldSpecified = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public bool Sat {
            get {
                return this.satField;
            }
            set {
                this.satField = value;
            }
        }

        /// <remarks/>
        [XmlIgnoreAttribute()]
        public bool SatSpecified {
            get {
                return this.satFieldSpecified;
            }
            set {
                this.satFieldSpecified = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public bool Sun {
            get {
                return this.sunField;
            }
            set {
                this.sunField = value;
            }
        }

        /// <remarks/>
        [XmlIgnoreAttribute()]
        public bool SunSpecified {
            get {
                return this.sunFieldSpecified;
            }
            set {
                this.sunFieldSpecified = value;
            }
        }
    }

    /// <remarks/>
    [GeneratedCodeAttribute("System.Xml", "4.0.30319.34234")]
    [SerializableAttribute()]
    [DesignerCategoryAttribute("code")]
    [XmlTypeAttribute(AnonymousType = true, Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public class DOW_RestrictionsTypeArrivalDaysOfWeek {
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

        /// <remarks/>
        [XmlAttributeAttribute()]
        public bool Mon {
            get {
                return this.monField;
            }
            set {
                this.monField = value;
            }
        }

        /// <remarks/>
        [XmlIgnoreAttribute()]
        public bool MonSpecified {
            get {
                return this.monFieldSpecified;
            }
            set {
                this.monFieldSpecified = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public bool Tue {
            get {
                return this.tueField;
            }
            set {
                this.tueField = value;
            }
        }

        /// <remarks/>
        [XmlIgnoreAttribute()]
        public bool TueSpecified {
            get {
                return this.tueFieldSpecified;
            }
            set {
                this.tueFieldSpecified = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public bool Weds {
            get {
                return this.wedsField;
            }
            set {
                this.wedsField = value;
            }
        }

        /// <remarks/>
        [XmlIgnoreAttribute()]
        public bool WedsSpecified {
            get {
                return this.wedsFieldSpecified;
            }
            set {
                this.wedsFieldSpecified = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public bool Thur {
            get {
                return this.thurField;
            }
            set {
                this.thurField = value;
            }
        }

        /// <remarks/>
        [XmlIgnoreAttribute()]
        public bool ThurSpecified {
            get {
                return this.thurFieldSpecified;
            }
            set {
                this.thurFieldSpecified = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public bool Fri {
            get {
                return this.friField;
            }
            set {
                this.friField = value;
            }
        }

        /// <remarks/>
        [XmlIgnoreAttribute()]
        public bool FriSpecified {
            get {
                return this.friFieldSpecified;
            }
            set {
                this.friFieldSpecified = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public bool Sat {
            get {
                return this.satField;
            }
            set {
                this.satField = value;
            }
        }

        /// <remarks/>
        [XmlIgnoreAttribute()]
        public bool SatSpecified {
            get {
                return this.satFieldSpecified;
            }
            set {
                this.satFieldSpecified = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public bool Sun {
            get {
                return this.sunField;
            }
            set {
                this.sunField = value;
            }
        }

        /// <remarks/>
        [XmlIgnoreAttribute()]
        public bool SunSpecified {
            get {
                return this.sunFieldSpecified;
            }
            set {
                this.sunFieldSpecified = value;
            }
        }
    }

    /// <remarks/>
    [GeneratedCodeAttribute("System.Xml", "4.0.30319.34234")]
    [SerializableAttribute()]
    [DesignerCategoryAttribute("code")]
    [XmlTypeAttribute(AnonymousType = true, Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public class DOW_RestrictionsTypeDepartureDaysOfWeek {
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

        /// <remarks/>
        [XmlAttributeAttribute()]
        public bool Mon {
            get {
                return this.monField;
            }
            set {
                this.monField = value;
            }
        }

        /// <remarks/>
        [XmlIgnoreAttribute()]
        public bool MonSpecified {
            get {
                return this.monFieldSpecified;
            }
            set {
                this.monFieldSpecified = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public bool Tue {
            get {
                return this.tueField;
            }
            set {
                this.tueField = value;
            }
        }

        /// <remarks/>
        [XmlIgnoreAttribute()]
        public bool TueSpecified {
            get {
                return this.tueFieldSpecified;
            }
            set {
                this.tueFieldSpecified = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public bool Weds {
            get {
                return this.wedsField;
            }
            set {
                this.wedsField = value;
            }
        }

        /// <remarks/>
        [XmlIgnoreAttribute()]
        public bool WedsSpecified {
            get {
                return this.wedsFieldSpecified;
            }
            set {
                this.wedsFieldSpecified = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public bool Thur {
            get {
                return this.thurField;
            }
            set {
                this.thurField = value;
            }
        }

        /// <remarks/>
        [XmlIgnoreAttribute()]
        public bool ThurSpecified {
            get {
                return this.thurFieldSpecified;
            }
            set {
                this.thurFieldSpecified = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public bool Fri {
            get {
                return this.friField;
            }
            set {
                this.friField = value;
            }
        }

        /// <remarks/>
        [XmlIgnoreAttribute()]
        public bool FriSpecified {
            get {
                return this.friFieldSpecified;
            }
            set {
                this.friFieldSpecified = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public bool Sat {
            get {
                return this.satField;
            }
            set {
                this.satField = value;
            }
        }

        /// <remarks/>
        [XmlIgnoreAttribute()]
        public bool SatSpecified {
            get {
                return this.satFieldSpecified;
            }
            set {
                this.satFieldSpecified = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public bool Sun {
            get {
                return this.sunField;
            }
            set {
                this.sunField = value;
            }
        }

        /// <remarks/>
        [XmlIgnoreAttribute()]
        public bool SunSpecified {
            get {
                return this.sunFieldSpecified;
            }
            set {
                this.sunFieldSpecified = value;
            }
        }
    }

    /// <remarks/>
    [GeneratedCodeAttribute("System.Xml", "4.0.30319.34234")]
    [SerializableAttribute()]
    [DesignerCategoryAttribute("code")]
    [XmlTypeAttribute(AnonymousType = true, Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public class DOW_RestrictionsTypeRequiredDaysOfWeek {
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

        /// <remarks/>
        [XmlAttributeAttribute()]
        public bool Mon {
            get {
                return this.monField;
            }
            set {
                this.monField = value;
            }
        }

        /// <remarks/>
        [XmlIgnoreAttribute()]
        public bool MonSpecified {
            get {
                return this.monFieldSpecified;
            }
            set {
                this.monFieldSpecified = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public bool Tue {
            get {
                return this.tueField;
            }
            set {
                this.tueField = value;
            }
        }

        /// <remarks/>
        [XmlIgnoreAttribute()]
        public bool TueSpecified {
            get {
                return this.tueFieldSpecified;
            }
            set {
                this.tueFieldSpecified = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public bool Weds {
            get {
                return this.wedsField;
            }
            set {
                this.wedsField = value;
            }
        }

        /// <remarks/>
        [XmlIgnoreAttribute()]
        public bool WedsSpecified {
            get {
                return this.wedsFieldSpecified;
            }
            set {
                this.wedsFieldSpecified = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public bool Thur {
            get {
                return this.thurField;
            }
            set {
                this.thurField = value;
            }
        }

        /// <remarks/>
        [XmlIgnoreAttribute()]
        public bool ThurSpecified {
            get {
                return this.thurFieldSpecified;
            }
            set {
                this.thurFieldSpecified = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public bool Fri {
            get {
                return this.friField;
            }
            set {
                this.friField = value;
            }
        }

        /// <remarks/>
        [XmlIgnoreAttribute()]
        public bool FriSpecified {
            get {
                return this.friFieldSpecified;
            }
            set {
                this.friFieldSpecified = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public bool Sat {
            get {
                return this.satField;
            }
            set {
                this.satField = value;
            }
        }

        /// <remarks/>
        [XmlIgnoreAttribute()]
        public bool SatSpecified {
            get {
                return this.satFieldSpecified;
            }
            set {
                this.satFieldSpecified = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public bool Sun {
            get {
                return this.sunField;
            }
            set {
                this.sunField = value;
            }
        }

        /// <remarks/>
        [XmlIgnoreAttribute()]
        public bool SunSpecified {
            get {
                return this.sunFieldSpecified;
            }
            set {
                this.sunFieldSpecified = value;
            }
        }
    }

    /// <remarks/>
    [GeneratedCodeAttribute("System.Xml", "4.0.30319.34234")]
    [SerializableAttribute()]
    [DesignerCategoryAttribute("code")]
    [XmlTypeAttribute(AnonymousType = true, Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public class BookingRulesTypeBookingRuleRestrictionStatus {
        private RatePlanTypeRestrictionStatusRestriction restrictionField;

        private bool restrictionFieldSpecified;

        private AvailabilityStatusType statusField;

        private bool statusFieldSpecified;

        private bool sellThroughOpenIndicatorField;

        private bool sellThroughOpenIndicatorFieldSpecified;

        /// <remarks/>
        [XmlAttributeAttribute()]
        public RatePlanTypeRestrictionStatusRestriction Restriction {
            get {
                return this.restrictionField;
            }
            set {
                this.restrictionField = value;
            }
        }

        /// <remarks/>
        [XmlIgnoreAttribute()]
        public bool RestrictionSpecified {
            get {
                return this.restrictionFieldSpecified;
            }
            set {
                this.restrictionFieldSpecified = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public AvailabilityStatusType Status {
            get {
                return this.statusField;
            }
            set {
                this.statusField = value;
            }
        }

        /// <remarks/>
        [XmlIgnoreAttribute()]
        public bool StatusSpecified {
            get {
                return this.statusFieldSpecified;
            }
            set {
                this.statusFieldSpecified = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public bool SellThroughOpenIndicator {
            get {
                return this.sellThroughOpenIndicatorField;
            }
            set {
                this.sellThroughOpenIndicatorField = value;
            }
        }

        /// <remarks/>
        [XmlIgnoreAttribute()]
        public bool SellThroughOpenIndicatorSpecified {
            get {
                return this.sellThroughOpenIndicatorFieldSpecified;
            }
            set {
                this.sellThroughOpenIndicatorFieldSpecified = value;
            }
        }
    }

    /// <remarks/>
    [GeneratedCodeAttribute("System.Xml", "4.0.30319.34234")]
    [SerializableAttribute()]
    [DesignerCategoryAttribute("code")]
    [XmlTypeAttribute(AnonymousType = true, Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public class ViewershipsTypeViewership {
        private ViewershipsTypeViewershipViewershipCodes viewershipCodesField;

        private ViewershipsTypeViewershipSystemCodes systemCodesField;

        private System.Collections.Generic.List<ViewershipsTypeViewershipProfileType> profileTypesField;

        private System.Collections.Generic.List<UniqueID_Type> profileRefsField;

        private System.Collections.Generic.List<ProfileType> profilesField;

        private ViewershipsTypeViewershipLocationCodes locationCodesField;

        private ViewershipsTypeViewershipBookingChannelCodes bookingChannelCodesField;

        private System.Collections.Generic.List<ViewershipsTypeViewershipDistributorType> distributorTypesField;

        private sbyte viewershipRPHField;

        private bool viewershipRPHFieldSpecified;

        private bool viewOnlyField;

        private bool viewOnlyFieldSpecified;

        public ViewershipsTypeViewership() {
            this.distributorTypesField = new System.Collections.Generic.List<ViewershipsTypeViewershipDistributorType>();
            this.bookingChannelCodesField = new ViewershipsTypeViewershipBookingChannelCodes();
            this.locationCodesField = new ViewershipsTypeViewershipLocationCodes();
            this.profilesField = new System.Collections.Generic.List<ProfileType>();
            this.profileRefsField = new System.Collections.Generic.List<UniqueID_Type>();
            this.profileTypesField = new System.Collections.Generic.List<ViewershipsTypeViewershipProfileType>();
            this.systemCodesField = new ViewershipsTypeViewershipSystemCodes();
            this.viewershipCodesField = new ViewershipsTypeViewershipViewershipCodes();
        }

        /// <remarks/>
        public ViewershipsTypeViewershipViewershipCodes ViewershipCodes {
            get {
                return this.viewershipCodesField;
            }
            set {
                this.viewershipCodesField = value;
            }
        }

        /// <remarks/>
        public ViewershipsTypeViewershipSystemCodes SystemCodes {
            get {
                return this.systemCodesField;
            }
            set {
                this.systemCodesField = value;
            }
        }

        /// <remarks/>
        [XmlArrayItemAttribute("ProfileType", IsNullable = false)]
        public System.Collections.Generic.List<ViewershipsTypeViewershipProfileType> ProfileTypes {
            get {
                return this.profileTypesField;
            }
            set {
                this.profileTypesField = value;
            }
        }

        /// <remarks/>
        [XmlArrayItemAttribute("ProfileRef", IsNullable = false)]
        public System.Collections.Generic.List<UniqueID_Type> ProfileRefs {
            get {
                return this.profileRefsField;
            }
            set {
                this.profileRefsField = value;
            }
        }

        /// <remarks/>
        [XmlArrayItemAttribute("Profile", IsNullable = false)]
        public System.Collections.Generic.List<ProfileType> Profiles {
            get {
                return this.profilesField;
            }
            set {
                this.profilesField = value;
            }
        }

        /// <remarks/>
        public ViewershipsTypeViewershipLocationCodes LocationCodes {
            get {
                return this.locationCodesField;
            }
            set {
                this.locationCodesField = value;
            }
        }

        /// <remarks/>
        public ViewershipsTypeViewershipBookingChannelCodes BookingChannelCodes {
            get {
                return this.bookingChannelCodesField;
            }
            set {
                this.bookingChannelCodesField = value;
            }
        }

        /// <remarks/>
        [XmlArrayItemAttribute("DistributorType", IsNullable = false)]
        public System.Collections.Generic.List<ViewershipsTypeViewershipDistributorType> DistributorTypes {
            get {
                return this.distributorTypesField;
            }
            set {
                this.distributorTypesField = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public sbyte ViewershipRPH {
            get {
                return this.viewershipRPHField;
            }
            set {
                this.viewershipRPHField = value;
            }
        }

        /// <remarks/>
        [XmlIgnoreAttribute()]
        public bool ViewershipRPHSpecified {
            get {
                return this.viewershipRPHFieldSpecified;
            }
            set {
                this.viewershipRPHFieldSpecified = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public bool ViewOnly {
            get {
                return this.viewOnlyField;
            }
            set {
                this.viewOnlyField = value;
            }
        }

        /// <remarks/>
        [XmlIgnoreAttribute()]
        public bool ViewOnlySpecified {
            get {
                return this.viewOnlyFieldSpecified;
            }
            set {
                this.viewOnlyFieldSpecified = value;
            }
        }
    }

    /// <remarks/>
    [GeneratedCodeAttribute("System.Xml", "4.0.30319.34234")]
    [SerializableAttribute()]
    [DesignerCategoryAttribute("code")]
    [XmlTypeAttribute(AnonymousType = true, Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public class ViewershipsTypeViewershipViewershipCodes {
        private string viewershipCodeField;

        /// <remarks/>
        public string ViewershipCode {
            get {
                return this.viewershipCodeField;
            }
            set {
                this.viewershipCodeField = value;
            }
        }
    }

    /// <remarks/>
    [GeneratedCodeAttribute("System.Xml", "4.0.30319.34234")]
    [SerializableAttribute()]
    [DesignerCategoryAttribute("code")]
    [XmlTypeAttribute(AnonymousType = true, Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public class ViewershipsTypeViewershipSystemCodes {
        private System.Collections.Generic.List<ViewershipsTypeViewershipSystemCodesSystemCode> systemCodeField;

        private bool systemCodesInclusiveField;

        private bool systemCodesInclusiveFieldSpecified;

        public ViewershipsTypeViewershipSystemCodes() {
            this.systemCodeField = new System.Collections.Generic.List<ViewershipsTypeViewershipSystemCodesSystemCode>();
        }

        /// <remarks/>
        [XmlElementAttribute("SystemCode")]
        public System.Collections.Generic.List<ViewershipsTypeViewershipSystemCodesSystemCode> SystemCode {
            get {
                return this.systemCodeField;
            }
            set {
                this.systemCodeField = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public bool SystemCodesInclusive {
            get {
                return this.systemCodesInclusiveField;
            }
            set {
                this.systemCodesInclusiveField = value;
            }
        }

        /// <remarks/>
        [XmlIgnoreAttribute()]
        public bool SystemCodesInclusiveSpecified {
            get {
                return this.systemCodesInclusiveFieldSpecified;
            }
            set {
                this.systemCodesInclusiveFieldSpecified = value;
            }
        }
    }

    /// <remarks/>
    [GeneratedCodeAttribute("System.Xml", "4.0.30319.34234")]
    [SerializableAttribute()]
    [DesignerCategoryAttribute("code")]
    [XmlTypeAttribute(AnonymousType = true, Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public class ViewershipsTypeViewershipSystemCodesSystemCode {
        private bool restrictedDisplayIndicatorField;

        private bool restrictedDisplayIndicatorFieldSpecified;

        private string sortField;

        private string valueField;

        /// <remarks/>
        [XmlAttributeAttribute()]
        public bool RestrictedDisplayIndicator {
            get {
                return this.restrictedDisplayIndicatorField;
            }
            set {
                this.restrictedDisplayIndicatorField = value;
            }
        }

        /// <remarks/>
        [XmlIgnoreAttribute()]
        public bool RestrictedDisplayIndicatorSpecified {
            get {
                return this.restrictedDisplayIndicatorFieldSpecified;
            }
            set {
                this.restrictedDisplayIndicatorFieldSpecified = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute(DataType = "nonNegativeInteger")]
        public string Sort {
            get {
                return this.sortField;
            }
            set {
                this.sortField = value;
            }
        }

        /// <remarks/>
        [XmlTextAttribute()]
        public string Value {
            get {
                return this.valueField;
            }
            set {
                this.valueField = value;
            }
        }
    }

    /// <remarks/>
    [GeneratedCodeAttribute("System.Xml", "4.0.30319.34234")]
    [SerializableAttribute()]
    [DesignerCategoryAttribute("code")]
    [XmlTypeAttribute(AnonymousType = true, Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public class ViewershipsTypeViewershipProfileType {
        private string profileTypeField;

        /// <remarks/>
        [XmlAttributeAttribute()]
        public string ProfileType {
            get {
                return this.profileTypeField;
            }
            set {
                this.profileTypeField = value;
            }
        }
    }

    /// <remarks/>
    [GeneratedCodeAttribute("System.Xml", "4.0.30319.34234")]
    [SerializableAttribute()]
    [DesignerCategoryAttribute("code")]
    [XmlTypeAttribute(AnonymousType = true, Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public class ViewershipsTypeViewershipLocationCodes {
        private System.Collections.Generic.List<ViewershipsTypeViewershipLocationCodesLocationCode> locationCodeField;

        private bool locationCodesInclusiveField;

        private bool locationCodesInclusiveFieldSpecified;

        public ViewershipsTypeViewershipLocationCodes() {
            this.locationCodeField = new System.Collections.Generic.List<ViewershipsTypeViewershipLocationCodesLocationCode>();
        }

        /// <remarks/>
        [XmlElementAttribute("LocationCode")]
        public System.Collections.Generic.List<ViewershipsTypeViewershipLocationCodesLocationCode> LocationCode {
            get {
                return this.locationCodeField;
            }
            set {
                this.locationCodeField = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public bool LocationCodesInclusive {
            get {
                return this.locationCodesInclusiveField;
            }
            set {
                this.locationCodesInclusiveField = value;
            }
        }

        /// <remarks/>
        [XmlIgnoreAttribute()]
        public bool LocationCodesInclusiveSpecified {
            get {
                return this.locationCodesInclusiveFieldSpecified;
            }
            set {
                this.locationCodesInclusiveFieldSpecified = value;
            }
        }
    }

    /// <remarks/>
    [GeneratedCodeAttribute("System.Xml", "4.0.30319.34234")]
    [SerializableAttribute()]
    [DesignerCategoryAttribute("code")]
    [XmlTypeAttribute(AnonymousType = true, Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public class ViewershipsTypeViewershipLocationCodesLocationCode {
        private string cityCodeField;

        private string stateProvinceCodeField;

        private string countryCodeField;

        /// <remarks/>
        [XmlAttributeAttribute()]
        public string CityCode {
            get {
                return this.cityCodeField;
            }
            set {
                this.cityCodeField = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public string StateProvinceCode {
            get {
                return this.stateProvinceCodeField;
            }
            set {
                this.stateProvinceCodeField = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public string CountryCode {
            get {
                return this.countryCodeField;
            }
            set {
                this.countryCodeField = value;
            }
        }
    }

    /// <remarks/>
    [GeneratedCodeAttribute("System.Xml", "4.0.30319.34234")]
    [SerializableAttribute()]
    [DesignerCategoryAttribute("code")]
    [XmlTypeAttribute(AnonymousType = true, Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public class ViewershipsTypeViewershipBookingChannelCodes {
        private System.Collections.Generic.List<ViewershipsTypeViewershipBookingChannelCodesBookingChannelCode> bookingChannelCodeField;

        private bool channelCodesInclusiveField;

        private bool channelCodesInclusiveFieldSpecified;

        public ViewershipsTypeViewershipBookingChannelCodes() {
            this.bookingChannelCodeField = new System.Collections.Generic.List<ViewershipsTypeViewershipBookingChannelCodesBookingChannelCode>();
        }

        /// <remarks/>
        [XmlElementAttribute("BookingChannelCode")]
        public System.Collections.Generic.List<ViewershipsTypeViewershipBookingChannelCodesBookingChannelCode> BookingChannelCode {
            get {
                return this.bookingChannelCodeField;
            }
            set {
                this.bookingChannelCodeField = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public bool ChannelCodesInclusive {
            get {
                return this.channelCodesInclusiveField;
            }
            set {
                this.channelCodesInclusiveField = value;
            }
        }

        /// <remarks/>
        [XmlIgnoreAttribute()]
        public bool ChannelCodesInclusiveSpecified {
            get {
                return this.channelCodesInclusiveFieldSpecified;
            }
            set {
                this.channelCodesInclusiveFieldSpecified = value;
            }
        }
    }

    /// <remarks/>
    [GeneratedCodeAttribute("System.Xml", "4.0.30319.34234")]
    [SerializableAttribute()]
    [DesignerCategoryAttribute("code")]
    [XmlTypeAttribute(AnonymousType = true, Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public class ViewershipsTypeViewershipBookingChannelCodesBookingChannelCode {
        private bool restrictedDisplayIndicatorField;

        private bool restrictedDisplayIndicatorFieldSpecified;

        private string sortField;

        private string valueField;

        /// <remarks/>
        [XmlAttributeAttribute()]
        public bool RestrictedDisplayIndicator {
            get {
                return this.restrictedDisplayIndicatorField;
            }
            set {
                this.restrictedDisplayIndicatorField = value;
            }
        }

        /// <remarks/>
        [XmlIgnoreAttribute()]
        public bool RestrictedDisplayIndicatorSpecified {
            get {
                return this.restrictedDisplayIndicatorFieldSpecified;
            }
            set {
                this.restrictedDisplayIndicatorFieldSpecified = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute(DataType = "nonNegativeInteger")]
        public string Sort {
            get {
                return this.sortField;
            }
            set {
                this.sortField = value;
            }
        }

        /// <remarks/>
        [XmlTextAttribute()]
        public string Value {
            get {
                return this.valueField;
            }
            set {
                this.valueField = value;
            }
        }
    }

    /// <remarks/>
    [GeneratedCodeAttribute("System.Xml", "4.0.30319.34234")]
    [SerializableAttribute()]
    [DesignerCategoryAttribute("code")]
    [XmlTypeAttribute(AnonymousType = true, Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public class ViewershipsTypeViewershipDistributorType {
        private string distributorCodeField;

        private string distributorTypeCodeField;

        private string valueField;

        /// <remarks/>
        [XmlAttributeAttribute()]
        public string DistributorCode {
            get {
                return this.distributorCodeField;
            }
            set {
                this.distributorCodeField = value;
            }
        }

        /// <remarks/>
        [XmlAttributeAttribute()]
        public string DistributorTypeCode {
            get {
                return this.distributorTypeCodeField;
            }
            set {
                this.distributorTypeCodeField = value;
            }
        }

        /// <remarks/>
        [XmlTextAttribute()]
        public string Value {
            get {
                return this.valueField;
            }
            set {
                this.valueField = value;
            }
        }
    }

    /// <remarks/>
    [GeneratedCodeAttribute("System.Xml", "4.0.30319.34234")]
    [SerializableAttribute()]
    [DesignerCategoryAttribute("code")]
    [XmlTypeAttribute(AnonymousType = true, Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public class BookingRulesTypeBookingRuleAdditionalRule {
        private BookingRulesTypeBookingRuleAdditionalRuleAdditionalRule additionalRuleField;

        private bool additionalRuleFieldSpecified;

        /// <remarks/>
        [XmlAttributeAttribute()]
        public BookingRulesTypeBookingRuleAdditionalRuleAdditionalRule AdditionalRule {
            get {
                return this.additionalRuleField;
            }
            set {
                this.additionalRuleField = value;
            }
        }

        /// <remarks/>
        [XmlIgnoreAttribute()]
        public bool AdditionalRuleSpecified {
            get {
                return this.additionalRuleFieldSpecified;
            }
            set {
                this.additionalRuleFieldSpecified = value;
            }
        }
    }

}
