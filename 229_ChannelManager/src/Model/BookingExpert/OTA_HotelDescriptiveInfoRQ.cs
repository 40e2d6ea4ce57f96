namespace ChannelManager.Model.BookingExpert
{
    using System.Xml.Serialization;
    using System.ComponentModel;
    using System;

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://www.opentravel.org/OTA/2003/05")]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public class OTA_HotelDescriptiveInfoRQ {
        
        private System.DateTime timestampField;
        
        private string versionField;
        
        private POS_Type posfield;
        
        private System.Collections.Generic.List<HotelDescriptiveInfo> hotelDescriptiveInfosField;
    
        public OTA_HotelDescriptiveInfoRQ()
        {
            this.Version = "1.002";
            this.TimeStamp = System.DateTime.Now;
        }

        [System.Xml.Serialization.XmlAttributeAttribute()]
        public System.DateTime TimeStamp {
            get {
                return this.timestampField;
            }
            set {
                this.timestampField = value;
            }
        }
        
        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string Version {
            get {
                return this.versionField;
            }
            set {
                this.versionField = value;
            }
        }
        public POS_Type POS {
            get {
                return this.posfield;
            }
            set {
                this.posfield = value;
            }
        }
        
        public System.Collections.Generic.List<HotelDescriptiveInfo> HotelDescriptiveInfos
        {
            get
            {
                return this.hotelDescriptiveInfosField;
            }
            set
            {
                this.hotelDescriptiveInfosField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://www.opentravel.org/OTA/2003/05")]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public class HotelDescriptiveInfo
    {
        private FacilityInfo facilityinfoField;
        
        public FacilityInfo FacilityInfo
        {
            get
            {
                return this.facilityinfoField;
            }
            set
            {
                this.facilityinfoField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://www.opentravel.org/OTA/2003/05")]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public class FacilityInfo {
        
        private bool sendguestroomsField;

        [System.Xml.Serialization.XmlAttributeAttribute()]
        public bool SendGuestRooms {
            get {
                return this.sendguestroomsField;
            }
            set {
                this.sendguestroomsField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://www.opentravel.org/OTA/2003/05")]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public class RequestorID
    {
        private string messagePasswordField;
        private string typeField;
        private string iDField;

        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string MessagePassword
        {
            get
            {
                return this.messagePasswordField;
            }
            set
            {
                this.messagePasswordField = value;
            }
        }


        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string Type
        {
            get
            {
                return this.typeField;
            }
            set
            {
                this.typeField = value;
            }
        }

        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string ID
        {
            get
            {
                return this.iDField;
            }
            set
            {
                this.iDField = value;
            }
        }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.opentravel.org/OTA/2003/05")]
    [System.Xml.Serialization.XmlRootAttribute(Namespace="http://www.opentravel.org/OTA/2003/05", IsNullable=true)]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public class POS_Type {
        
        private System.Collections.Generic.List<SourceType> sourceField;
        
        public POS_Type()
        {
            this.sourceField = new System.Collections.Generic.List<SourceType>();
        }

        [System.Xml.Serialization.XmlElementAttribute("Source")]
        public System.Collections.Generic.List<SourceType> Source
        {
            get {
                return this.sourceField;
            }
            set {
                this.sourceField = value;
            }
        }
    }

    public class SourceType
    {
        private RequestorID requestorIDField;

        public SourceType()
        {
            this.requestorIDField = new RequestorID();
        }
        public RequestorID RequestorID
        {
            get
            {
                return this.requestorIDField;
            }
            set
            {
                this.requestorIDField = value;
            }
        }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.opentravel.org/OTA/2003/05")]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlRootAttribute(Namespace="http://www.opentravel.org/OTA/2003/05", IsNullable=true)]
    public class OTA_ReadRQ
    {
        
        private ReadRequests readRequestsField;

        private System.DateTime timestampField;
        
        private string versionField;

        [System.Xml.Serialization.XmlAttributeAttribute()]
        public System.DateTime TimeStamp
        {
            get
            {
                return this.timestampField;
            }
            set
            {
                this.timestampField = value;
            }
        }

        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string Version
        {
            get
            {
                return this.versionField;
            }
            set
            {
                this.versionField = value;
            }
        }

        public OTA_ReadRQ()
        {
            this.Version = "1.007";
            this.TimeStamp = System.DateTime.Now;
        }

        private POS_Type posfield;

        public POS_Type POS
        {
            get
            {
                return this.posfield;
            }
            set
            {
                this.posfield = value;
            }
        }

        public ReadRequests ReadRequests
        {
            get
            {
                return this.readRequestsField;
            }
            set
            {
                this.readRequestsField = value;
            }
        }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.opentravel.org/OTA/2003/05")]
    [System.Xml.Serialization.XmlRootAttribute(Namespace="http://www.opentravel.org/OTA/2003/05", IsNullable=true)]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public class ReadRequests
    {
        
        private HotelReadRequest hotelReadRequestField;

        public HotelReadRequest HotelReadRequest
        {
            get
            {
                return this.hotelReadRequestField;
            }
            set
            {
                this.hotelReadRequestField = value;
            }
        }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace = "http://www.opentravel.org/OTA/2003/05")]
    [System.Xml.Serialization.XmlRootAttribute(Namespace = "http://www.opentravel.org/OTA/2003/05", IsNullable = true)]
    [System.ComponentModel.DesignerCategoryAttribute("code")]    
    public class HotelReadRequest
    {        
        private Verification verificationField;

        public Verification Verification {
            get {
                return this.verificationField;
            }
            set {
                this.verificationField = value;
            }
        }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.opentravel.org/OTA/2003/05")]
    [System.Xml.Serialization.XmlRootAttribute(Namespace="http://www.opentravel.org/OTA/2003/05", IsNullable=true)]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public class Verification {
        
        private Vendor vendorField;
        
        private ReservationTimeSpan reservationTimeSpanField;

        public Vendor Vendor {
            get {
                return this.vendorField;
            }
            set {
                this.vendorField = value;
            }
        }

        public ReservationTimeSpan ReservationTimeSpan {
            get {
                return this.reservationTimeSpanField;
            }
            set {
                this.reservationTimeSpanField = value;
            }
        }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.opentravel.org/OTA/2003/05")]
    [System.Xml.Serialization.XmlRootAttribute(Namespace="http://www.opentravel.org/OTA/2003/05", IsNullable=true)]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public class Vendor
    {        
        private string codeField;

        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string Code {
            get {
                return this.codeField;
            }
            set {
                this.codeField = value;
            }
        }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.opentravel.org/OTA/2003/05")]
    [System.Xml.Serialization.XmlRootAttribute(Namespace="http://www.opentravel.org/OTA/2003/05", IsNullable=true)]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public class ReservationTimeSpan {        
        private string startField;        
        private string endField;

        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string Start {
            get {
                return this.startField;
            }
            set {
                this.startField = value;
            }
        }

        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string End {
            get {
                return this.endField;
            }
            set {
                this.endField = value;
            }
        }
    }
}
