namespace ChannelManager.SimpleBooking.ModelConfermaPrenotazioni {
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234")]
    [System.SerializableAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://www.opentravel.org/OTA/2003/05")]
    [System.Xml.Serialization.XmlRootAttribute(Namespace="http://www.opentravel.org/OTA/2003/05", IsNullable=false)]
    public class OTA_HotelResNotifRS {
        
        private System.Collections.Generic.List<SourceType> pOSField;
        
        private System.Collections.Generic.List<object> itemsField;
        
        private string echoTokenField;
        
        private System.DateTime timeStampField;
        
        private bool timeStampFieldSpecified;
        
        private OTA_HotelResNotifRSTarget targetField;
        
        private decimal versionField;
        
        private string transactionIdentifierField;
        
        private string sequenceNmbrField;
        
        private OTA_HotelResNotifRSTransactionStatusCode transactionStatusCodeField;
        
        private bool transactionStatusCodeFieldSpecified;
        
        private bool retransmissionIndicatorField;
        
        private bool retransmissionIndicatorFieldSpecified;
        
        private TransactionStatusType resResponseTypeField;
        
        private bool resResponseTypeFieldSpecified;
        
            private SuccessType success;

        private HotelReservationsType hotelreservations;

        private TPA_Extensions_Type tpa_extensions;

        public OTA_HotelResNotifRS()
            {
                this.pOSField = new System.Collections.Generic.List<SourceType>();
                this.itemsField = new System.Collections.Generic.List<object>();
                this.targetField = OTA_HotelResNotifRSTarget.Production;

        }
        public SuccessType Success {
            get {
                return this.success;
            }
            set {
                this.success = value;
            }
        }

        public HotelReservationsType HotelReservations {
            get {
                return this.hotelreservations;
            }
            set {
                this.hotelreservations = value;
            }
        }

     

        public TPA_Extensions_Type TPA_Extensions {
            get {
                return this.tpa_extensions;
            }
            set {
                this.tpa_extensions = value;
            }
        }

        [System.Xml.Serialization.XmlArrayItemAttribute("Source", IsNullable=false)]
        public System.Collections.Generic.List<SourceType> POS {
            get {
                return this.pOSField;
            }
            set {
                this.pOSField = value;
            }
        }
        
        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string EchoToken {
            get {
                return this.echoTokenField;
            }
            set {
                this.echoTokenField = value;
            }
        }
        
        [System.Xml.Serialization.XmlAttributeAttribute()]
        public System.DateTime TimeStamp {
            get {
                return this.timeStampField;
            }
            set {
                this.timeStampField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool TimeStampSpecified {
            get {
                return this.timeStampFieldSpecified;
            }
            set {
                this.timeStampFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlAttributeAttribute()]
        [System.ComponentModel.DefaultValueAttribute(OTA_HotelResNotifRSTarget.Production)]
        public OTA_HotelResNotifRSTarget Target {
            get {
                return this.targetField;
            }
            set {
                this.targetField = value;
            }
        }
        
        [System.Xml.Serialization.XmlAttributeAttribute()]
        public decimal Version {
            get {
                return this.versionField;
            }
            set {
                this.versionField = value;
            }
        }
        
        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string TransactionIdentifier {
            get {
                return this.transactionIdentifierField;
            }
            set {
                this.transactionIdentifierField = value;
            }
        }
        
        [System.Xml.Serialization.XmlAttributeAttribute(DataType="nonNegativeInteger")]
        public string SequenceNmbr {
            get {
                return this.sequenceNmbrField;
            }
            set {
                this.sequenceNmbrField = value;
            }
        }
        
        [System.Xml.Serialization.XmlAttributeAttribute()]
        public OTA_HotelResNotifRSTransactionStatusCode TransactionStatusCode {
            get {
                return this.transactionStatusCodeField;
            }
            set {
                this.transactionStatusCodeField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool TransactionStatusCodeSpecified {
            get {
                return this.transactionStatusCodeFieldSpecified;
            }
            set {
                this.transactionStatusCodeFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlAttributeAttribute()]
        public bool RetransmissionIndicator {
            get {
                return this.retransmissionIndicatorField;
            }
            set {
                this.retransmissionIndicatorField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool RetransmissionIndicatorSpecified {
            get {
                return this.retransmissionIndicatorFieldSpecified;
            }
            set {
                this.retransmissionIndicatorFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlAttributeAttribute()]
        public TransactionStatusType ResResponseType {
            get {
                return this.resResponseTypeField;
            }
            set {
                this.resResponseTypeField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool ResResponseTypeSpecified {
            get {
                return this.resResponseTypeFieldSpecified;
            }
            set {
                this.resResponseTypeFieldSpecified = value;
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234")]
    [System.SerializableAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.opentravel.org/OTA/2003/05")]
    [System.Xml.Serialization.XmlRootAttribute(Namespace="http://www.opentravel.org/OTA/2003/05", IsNullable=true)]
    public class ErrorsType {
        
        private System.Collections.Generic.List<ErrorType> errorField;
        
        public ErrorsType() {
            this.errorField = new System.Collections.Generic.List<ErrorType>();
        }
        
        [System.Xml.Serialization.XmlElementAttribute("Error")]
        public System.Collections.Generic.List<ErrorType> Error {
            get {
                return this.errorField;
            }
            set {
                this.errorField = value;
            }
        }
    }
}
