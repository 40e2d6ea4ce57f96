namespace LibreriaWS.welbeza {
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.ServiceModel.ServiceContractAttribute(Namespace="http://www.opentravel.org/OTA/2003/05", ConfigurationName="welbeza.OTA_PMS_PortType")]
    public interface OTA_PMS_PortType {
        
        [System.ServiceModel.OperationContractAttribute(Action="OTA_Read_Request", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        LibreriaWS.welbeza.OTA_Read_RequestResponse OTA_Read_Request(LibreriaWS.welbeza.OTA_Read_RequestRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="OTA_Read_Request", ReplyAction="*")]
        System.Threading.Tasks.Task<LibreriaWS.welbeza.OTA_Read_RequestResponse> OTA_Read_RequestAsync(LibreriaWS.welbeza.OTA_Read_RequestRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="OTA_HotelResNotif_Request", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        LibreriaWS.welbeza.OTA_HotelResNotif_RequestResponse OTA_HotelResNotif_Request(LibreriaWS.welbeza.OTA_HotelResNotif_RequestRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="OTA_HotelResNotif_Request", ReplyAction="*")]
        System.Threading.Tasks.Task<LibreriaWS.welbeza.OTA_HotelResNotif_RequestResponse> OTA_HotelResNotif_RequestAsync(LibreriaWS.welbeza.OTA_HotelResNotif_RequestRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="OTA_HotelInvCountNotif_Request", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        LibreriaWS.welbeza.OTA_HotelInvCountNotif_RequestResponse OTA_HotelInvCountNotif_Request(LibreriaWS.welbeza.OTA_HotelInvCountNotif_RequestRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="OTA_HotelInvCountNotif_Request", ReplyAction="*")]
        System.Threading.Tasks.Task<LibreriaWS.welbeza.OTA_HotelInvCountNotif_RequestResponse> OTA_HotelInvCountNotif_RequestAsync(LibreriaWS.welbeza.OTA_HotelInvCountNotif_RequestRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="OTA_HotelRateAmountNotif_Request", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        LibreriaWS.welbeza.OTA_HotelRateAmountNotif_RequestResponse OTA_HotelRateAmountNotif_Request(LibreriaWS.welbeza.OTA_HotelRateAmountNotif_RequestRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="OTA_HotelRateAmountNotif_Request", ReplyAction="*")]
        System.Threading.Tasks.Task<LibreriaWS.welbeza.OTA_HotelRateAmountNotif_RequestResponse> OTA_HotelRateAmountNotif_RequestAsync(LibreriaWS.welbeza.OTA_HotelRateAmountNotif_RequestRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="OTA_HotelBookingRuleNotif_Request", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        LibreriaWS.welbeza.OTA_HotelBookingRuleNotif_RequestResponse OTA_HotelBookingRuleNotif_Request(LibreriaWS.welbeza.OTA_HotelBookingRuleNotif_RequestRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="OTA_HotelBookingRuleNotif_Request", ReplyAction="*")]
        System.Threading.Tasks.Task<LibreriaWS.welbeza.OTA_HotelBookingRuleNotif_RequestResponse> OTA_HotelBookingRuleNotif_RequestAsync(LibreriaWS.welbeza.OTA_HotelBookingRuleNotif_RequestRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="OTA_Ping_Request", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        LibreriaWS.welbeza.OTA_Ping_RequestResponse OTA_Ping_Request(LibreriaWS.welbeza.OTA_Ping_RequestRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="OTA_Ping_Request", ReplyAction="*")]
        System.Threading.Tasks.Task<LibreriaWS.welbeza.OTA_Ping_RequestResponse> OTA_Ping_RequestAsync(LibreriaWS.welbeza.OTA_Ping_RequestRequest request);
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class OTA_Read_RequestRequest {
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://docs.oasis-open.org/wss/2004/01/oasis-200401-wss-wssecurity-secext-1.0.xsd")]
        public LibreriaWS.welbeza.SecurityHeaderType Security;
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://schemas.xmlsoap.org/ws/2004/08/addressing")]
        public LibreriaWS.welbeza.AttributedURI MessageID;
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://schemas.xmlsoap.org/ws/2004/08/addressing")]
        public LibreriaWS.welbeza.AttributedURI To;
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://schemas.xmlsoap.org/ws/2004/08/addressing")]
        public LibreriaWS.welbeza.EndpointReferenceType From;
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://schemas.xmlsoap.org/ws/2004/08/addressing")]
        public LibreriaWS.welbeza.AttributedURI Action;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://www.opentravel.org/OTA/2003/05", Order=0)]
        public LibreriaWS.welbeza.OTA_ReadRQ OTA_ReadRQ;
        
        public OTA_Read_RequestRequest() {
        }
        
        public OTA_Read_RequestRequest(LibreriaWS.welbeza.SecurityHeaderType Security, LibreriaWS.welbeza.AttributedURI MessageID, LibreriaWS.welbeza.AttributedURI To, LibreriaWS.welbeza.EndpointReferenceType From, LibreriaWS.welbeza.AttributedURI Action, LibreriaWS.welbeza.OTA_ReadRQ OTA_ReadRQ) {
            this.Security = Security;
            this.MessageID = MessageID;
            this.To = To;
            this.From = From;
            this.Action = Action;
            this.OTA_ReadRQ = OTA_ReadRQ;
        }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class OTA_Read_RequestResponse {
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://schemas.xmlsoap.org/ws/2004/08/addressing")]
        public LibreriaWS.welbeza.AttributedURI MessageID;
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://schemas.xmlsoap.org/ws/2004/08/addressing")]
        public LibreriaWS.welbeza.AttributedURI To;
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://schemas.xmlsoap.org/ws/2004/08/addressing")]
        public LibreriaWS.welbeza.EndpointReferenceType From;
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://schemas.xmlsoap.org/ws/2004/08/addressing")]
        public LibreriaWS.welbeza.AttributedURI Action;
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://schemas.xmlsoap.org/ws/2004/08/addressing")]
        public LibreriaWS.welbeza.Relationship RelatesTo;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://www.opentravel.org/OTA/2003/05", Order=0)]
        public LibreriaWS.welbeza.OTA_ResRetrieveRS OTA_ResRetrieveRS;
        
        public OTA_Read_RequestResponse() {
        }
        
        public OTA_Read_RequestResponse(LibreriaWS.welbeza.AttributedURI MessageID, LibreriaWS.welbeza.AttributedURI To, LibreriaWS.welbeza.EndpointReferenceType From, LibreriaWS.welbeza.AttributedURI Action, LibreriaWS.welbeza.Relationship RelatesTo, LibreriaWS.welbeza.OTA_ResRetrieveRS OTA_ResRetrieveRS) {
            this.MessageID = MessageID;
            this.To = To;
            this.From = From;
            this.Action = Action;
            this.RelatesTo = RelatesTo;
            this.OTA_ResRetrieveRS = OTA_ResRetrieveRS;
        }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class OTA_HotelResNotif_RequestRequest {
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://docs.oasis-open.org/wss/2004/01/oasis-200401-wss-wssecurity-secext-1.0.xsd")]
        public LibreriaWS.welbeza.SecurityHeaderType Security;
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://schemas.xmlsoap.org/ws/2004/08/addressing")]
        public LibreriaWS.welbeza.AttributedURI MessageID;
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://schemas.xmlsoap.org/ws/2004/08/addressing")]
        public LibreriaWS.welbeza.AttributedURI To;
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://schemas.xmlsoap.org/ws/2004/08/addressing")]
        public LibreriaWS.welbeza.EndpointReferenceType From;
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://schemas.xmlsoap.org/ws/2004/08/addressing")]
        public LibreriaWS.welbeza.AttributedURI Action;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://www.opentravel.org/OTA/2003/05", Order=0)]
        public LibreriaWS.welbeza.OTA_HotelResNotifRQ OTA_HotelResNotifRQ;
        
        public OTA_HotelResNotif_RequestRequest() {
        }
        
        public OTA_HotelResNotif_RequestRequest(LibreriaWS.welbeza.SecurityHeaderType Security, LibreriaWS.welbeza.AttributedURI MessageID, LibreriaWS.welbeza.AttributedURI To, LibreriaWS.welbeza.EndpointReferenceType From, LibreriaWS.welbeza.AttributedURI Action, LibreriaWS.welbeza.OTA_HotelResNotifRQ OTA_HotelResNotifRQ) {
            this.Security = Security;
            this.MessageID = MessageID;
            this.To = To;
            this.From = From;
            this.Action = Action;
            this.OTA_HotelResNotifRQ = OTA_HotelResNotifRQ;
        }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class OTA_HotelResNotif_RequestResponse {
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://schemas.xmlsoap.org/ws/2004/08/addressing")]
        public LibreriaWS.welbeza.AttributedURI MessageID;
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://schemas.xmlsoap.org/ws/2004/08/addressing")]
        public LibreriaWS.welbeza.AttributedURI To;
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://schemas.xmlsoap.org/ws/2004/08/addressing")]
        public LibreriaWS.welbeza.EndpointReferenceType From;
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://schemas.xmlsoap.org/ws/2004/08/addressing")]
        public LibreriaWS.welbeza.AttributedURI Action;
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://schemas.xmlsoap.org/ws/2004/08/addressing")]
        public LibreriaWS.welbeza.Relationship RelatesTo;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://www.opentravel.org/OTA/2003/05", Order=0)]
        public LibreriaWS.welbeza.OTA_HotelResNotifRS OTA_HotelResNotifRS;
        
        public OTA_HotelResNotif_RequestResponse() {
        }
        
        public OTA_HotelResNotif_RequestResponse(LibreriaWS.welbeza.AttributedURI MessageID, LibreriaWS.welbeza.AttributedURI To, LibreriaWS.welbeza.EndpointReferenceType From, LibreriaWS.welbeza.AttributedURI Action, LibreriaWS.welbeza.Relationship RelatesTo, LibreriaWS.welbeza.OTA_HotelResNotifRS OTA_HotelResNotifRS) {
            this.MessageID = MessageID;
            this.To = To;
            this.From = From;
            this.Action = Action;
            this.RelatesTo = RelatesTo;
            this.OTA_HotelResNotifRS = OTA_HotelResNotifRS;
        }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class OTA_HotelInvCountNotif_RequestRequest {
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://docs.oasis-open.org/wss/2004/01/oasis-200401-wss-wssecurity-secext-1.0.xsd")]
        public LibreriaWS.welbeza.SecurityHeaderType Security;
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://schemas.xmlsoap.org/ws/2004/08/addressing")]
        public LibreriaWS.welbeza.AttributedURI MessageID;
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://schemas.xmlsoap.org/ws/2004/08/addressing")]
        public LibreriaWS.welbeza.AttributedURI To;
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://schemas.xmlsoap.org/ws/2004/08/addressing")]
        public LibreriaWS.welbeza.EndpointReferenceType From;
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://schemas.xmlsoap.org/ws/2004/08/addressing")]
        public LibreriaWS.welbeza.AttributedURI Action;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://www.opentravel.org/OTA/2003/05", Order=0)]
        public LibreriaWS.welbeza.OTA_HotelInvCountNotifRQ OTA_HotelInvCountNotifRQ;
        
        public OTA_HotelInvCountNotif_RequestRequest() {
        }
        
        public OTA_HotelInvCountNotif_RequestRequest(LibreriaWS.welbeza.SecurityHeaderType Security, LibreriaWS.welbeza.AttributedURI MessageID, LibreriaWS.welbeza.AttributedURI To, LibreriaWS.welbeza.EndpointReferenceType From, LibreriaWS.welbeza.AttributedURI Action, LibreriaWS.welbeza.OTA_HotelInvCountNotifRQ OTA_HotelInvCountNotifRQ) {
            this.Security = Security;
            this.MessageID = MessageID;
            this.To = To;
            this.From = From;
            this.Action = Action;
            this.OTA_HotelInvCountNotifRQ = OTA_HotelInvCountNotifRQ;
        }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class OTA_HotelInvCountNotif_RequestResponse {
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://schemas.xmlsoap.org/ws/2004/08/addressing")]
        public LibreriaWS.welbeza.AttributedURI MessageID;
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://schemas.xmlsoap.org/ws/2004/08/addressing")]
        public LibreriaWS.welbeza.AttributedURI To;
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://schemas.xmlsoap.org/ws/2004/08/addressing")]
        public LibreriaWS.welbeza.EndpointReferenceType From;
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://schemas.xmlsoap.org/ws/2004/08/addressing")]
        public LibreriaWS.welbeza.AttributedURI Action;
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://schemas.xmlsoap.org/ws/2004/08/addressing")]
        public LibreriaWS.welbeza.Relationship RelatesTo;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://www.opentravel.org/OTA/2003/05", Order=0)]
        public LibreriaWS.welbeza.OTA_HotelInvCountNotifRS OTA_HotelInvCountNotifRS;
        
        public OTA_HotelInvCountNotif_RequestResponse() {
        }
        
        public OTA_HotelInvCountNotif_RequestResponse(LibreriaWS.welbeza.AttributedURI MessageID, LibreriaWS.welbeza.AttributedURI To, LibreriaWS.welbeza.EndpointReferenceType From, LibreriaWS.welbeza.AttributedURI Action, LibreriaWS.welbeza.Relationship RelatesTo, LibreriaWS.welbeza.OTA_HotelInvCountNotifRS OTA_HotelInvCountNotifRS) {
            this.MessageID = MessageID;
            this.To = To;
            this.From = From;
            this.Action = Action;
            this.RelatesTo = RelatesTo;
            this.OTA_HotelInvCountNotifRS = OTA_HotelInvCountNotifRS;
        }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class OTA_HotelRateAmountNotif_RequestRequest {
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://docs.oasis-open.org/wss/2004/01/oasis-200401-wss-wssecurity-secext-1.0.xsd")]
        public LibreriaWS.welbeza.SecurityHeaderType Security;
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://schemas.xmlsoap.org/ws/2004/08/addressing")]
        public LibreriaWS.welbeza.AttributedURI MessageID;
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://schemas.xmlsoap.org/ws/2004/08/addressing")]
        public LibreriaWS.welbeza.AttributedURI To;
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://schemas.xmlsoap.org/ws/2004/08/addressing")]
        public LibreriaWS.welbeza.EndpointReferenceType From;
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://schemas.xmlsoap.org/ws/2004/08/addressing")]
        public LibreriaWS.welbeza.AttributedURI Action;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://www.opentravel.org/OTA/2003/05", Order=0)]
        public LibreriaWS.welbeza.OTA_HotelRateAmountNotifRQ OTA_HotelRateAmountNotifRQ;
        
        public OTA_HotelRateAmountNotif_RequestRequest() {
        }
        
        public OTA_HotelRateAmountNotif_RequestRequest(LibreriaWS.welbeza.SecurityHeaderType Security, LibreriaWS.welbeza.AttributedURI MessageID, LibreriaWS.welbeza.AttributedURI To, LibreriaWS.welbeza.EndpointReferenceType From, LibreriaWS.welbeza.AttributedURI Action, LibreriaWS.welbeza.OTA_HotelRateAmountNotifRQ OTA_HotelRateAmountNotifRQ) {
            this.Security = Security;
            this.MessageID = MessageID;
            this.To = To;
            this.From = From;
            this.Action = Action;
            this.OTA_HotelRateAmountNotifRQ = OTA_HotelRateAmountNotifRQ;
        }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class OTA_HotelRateAmountNotif_RequestResponse {
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://schemas.xmlsoap.org/ws/2004/08/addressing")]
        public LibreriaWS.welbeza.AttributedURI MessageID;
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://schemas.xmlsoap.org/ws/2004/08/addressing")]
        public LibreriaWS.welbeza.AttributedURI To;
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://schemas.xmlsoap.org/ws/2004/08/addressing")]
        public LibreriaWS.welbeza.EndpointReferenceType From;
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://schemas.xmlsoap.org/ws/2004/08/addressing")]
        public LibreriaWS.welbeza.AttributedURI Action;
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://schemas.xmlsoap.org/ws/2004/08/addressing")]
        public LibreriaWS.welbeza.Relationship RelatesTo;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://www.opentravel.org/OTA/2003/05", Order=0)]
        public LibreriaWS.welbeza.MessageAcknowledgementType OTA_HotelRateAmountNotifRS;
        
        public OTA_HotelRateAmountNotif_RequestResponse() {
        }
        
        public OTA_HotelRateAmountNotif_RequestResponse(LibreriaWS.welbeza.AttributedURI MessageID, LibreriaWS.welbeza.AttributedURI To, LibreriaWS.welbeza.EndpointReferenceType From, LibreriaWS.welbeza.AttributedURI Action, LibreriaWS.welbeza.Relationship RelatesTo, LibreriaWS.welbeza.MessageAcknowledgementType OTA_HotelRateAmountNotifRS) {
            this.MessageID = MessageID;
            this.To = To;
            this.From = From;
            this.Action = Action;
            this.RelatesTo = RelatesTo;
            this.OTA_HotelRateAmountNotifRS = OTA_HotelRateAmountNotifRS;
        }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class OTA_HotelBookingRuleNotif_RequestRequest {
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://docs.oasis-open.org/wss/2004/01/oasis-200401-wss-wssecurity-secext-1.0.xsd")]
        public LibreriaWS.welbeza.SecurityHeaderType Security;
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://schemas.xmlsoap.org/ws/2004/08/addressing")]
        public LibreriaWS.welbeza.AttributedURI MessageID;
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://schemas.xmlsoap.org/ws/2004/08/addressing")]
        public LibreriaWS.welbeza.AttributedURI To;
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://schemas.xmlsoap.org/ws/2004/08/addressing")]
        public LibreriaWS.welbeza.EndpointReferenceType From;
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://schemas.xmlsoap.org/ws/2004/08/addressing")]
        public LibreriaWS.welbeza.AttributedURI Action;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://www.opentravel.org/OTA/2003/05", Order=0)]
        public LibreriaWS.welbeza.OTA_HotelBookingRuleNotifRQ OTA_HotelBookingRuleNotifRQ;
        
        public OTA_HotelBookingRuleNotif_RequestRequest() {
        }
        
        public OTA_HotelBookingRuleNotif_RequestRequest(LibreriaWS.welbeza.SecurityHeaderType Security, LibreriaWS.welbeza.AttributedURI MessageID, LibreriaWS.welbeza.AttributedURI To, LibreriaWS.welbeza.EndpointReferenceType From, LibreriaWS.welbeza.AttributedURI Action, LibreriaWS.welbeza.OTA_HotelBookingRuleNotifRQ OTA_HotelBookingRuleNotifRQ) {
            this.Security = Security;
            this.MessageID = MessageID;
            this.To = To;
            this.From = From;
            this.Action = Action;
            this.OTA_HotelBookingRuleNotifRQ = OTA_HotelBookingRuleNotifRQ;
        }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class OTA_HotelBookingRuleNotif_RequestResponse {
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://schemas.xmlsoap.org/ws/2004/08/addressing")]
        public LibreriaWS.welbeza.AttributedURI MessageID;
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://schemas.xmlsoap.org/ws/2004/08/addressing")]
        public LibreriaWS.welbeza.AttributedURI To;
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://schemas.xmlsoap.org/ws/2004/08/addressing")]
        public LibreriaWS.welbeza.EndpointReferenceType From;
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://schemas.xmlsoap.org/ws/2004/08/addressing")]
        public LibreriaWS.welbeza.AttributedURI Action;
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://schemas.xmlsoap.org/ws/2004/08/addressing")]
        public LibreriaWS.welbeza.Relationship RelatesTo;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://www.opentravel.org/OTA/2003/05", Order=0)]
        public LibreriaWS.welbeza.MessageAcknowledgementType OTA_HotelBookingRuleNotifRS;
        
        public OTA_HotelBookingRuleNotif_RequestResponse() {
        }
        
        public OTA_HotelBookingRuleNotif_RequestResponse(LibreriaWS.welbeza.AttributedURI MessageID, LibreriaWS.welbeza.AttributedURI To, LibreriaWS.welbeza.EndpointReferenceType From, LibreriaWS.welbeza.AttributedURI Action, LibreriaWS.welbeza.Relationship RelatesTo, LibreriaWS.welbeza.MessageAcknowledgementType OTA_HotelBookingRuleNotifRS) {
            this.MessageID = MessageID;
            this.To = To;
            this.From = From;
            this.Action = Action;
            this.RelatesTo = RelatesTo;
            this.OTA_HotelBookingRuleNotifRS = OTA_HotelBookingRuleNotifRS;
        }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class OTA_Ping_RequestRequest {
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://docs.oasis-open.org/wss/2004/01/oasis-200401-wss-wssecurity-secext-1.0.xsd")]
        public LibreriaWS.welbeza.SecurityHeaderType Security;
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://schemas.xmlsoap.org/ws/2004/08/addressing")]
        public LibreriaWS.welbeza.AttributedURI MessageID;
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://schemas.xmlsoap.org/ws/2004/08/addressing")]
        public LibreriaWS.welbeza.AttributedURI To;
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://schemas.xmlsoap.org/ws/2004/08/addressing")]
        public LibreriaWS.welbeza.EndpointReferenceType From;
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://schemas.xmlsoap.org/ws/2004/08/addressing")]
        public LibreriaWS.welbeza.AttributedURI Action;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://www.opentravel.org/OTA/2003/05", Order=0)]
        public LibreriaWS.welbeza.OTA_PingRQ OTA_PingRQ;
        
        public OTA_Ping_RequestRequest() {
        }
        
        public OTA_Ping_RequestRequest(LibreriaWS.welbeza.SecurityHeaderType Security, LibreriaWS.welbeza.AttributedURI MessageID, LibreriaWS.welbeza.AttributedURI To, LibreriaWS.welbeza.EndpointReferenceType From, LibreriaWS.welbeza.AttributedURI Action, LibreriaWS.welbeza.OTA_PingRQ OTA_PingRQ) {
            this.Security = Security;
            this.MessageID = MessageID;
            this.To = To;
            this.From = From;
            this.Action = Action;
            this.OTA_PingRQ = OTA_PingRQ;
        }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class OTA_Ping_RequestResponse {
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://schemas.xmlsoap.org/ws/2004/08/addressing")]
        public LibreriaWS.welbeza.AttributedURI MessageID;
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://schemas.xmlsoap.org/ws/2004/08/addressing")]
        public LibreriaWS.welbeza.AttributedURI To;
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://schemas.xmlsoap.org/ws/2004/08/addressing")]
        public LibreriaWS.welbeza.EndpointReferenceType From;
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://schemas.xmlsoap.org/ws/2004/08/addressing")]
        public LibreriaWS.welbeza.AttributedURI Action;
        
        [System.ServiceModel.MessageHeaderAttribute(Namespace="http://schemas.xmlsoap.org/ws/2004/08/addressing")]
        public LibreriaWS.welbeza.Relationship RelatesTo;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://www.opentravel.org/OTA/2003/05", Order=0)]
        public LibreriaWS.welbeza.OTA_PingRS OTA_PingRS;
        
        public OTA_Ping_RequestResponse() {
        }
        
        public OTA_Ping_RequestResponse(LibreriaWS.welbeza.AttributedURI MessageID, LibreriaWS.welbeza.AttributedURI To, LibreriaWS.welbeza.EndpointReferenceType From, LibreriaWS.welbeza.AttributedURI Action, LibreriaWS.welbeza.Relationship RelatesTo, LibreriaWS.welbeza.OTA_PingRS OTA_PingRS) {
            this.MessageID = MessageID;
            this.To = To;
            this.From = From;
            this.Action = Action;
            this.RelatesTo = RelatesTo;
            this.OTA_PingRS = OTA_PingRS;
        }
    }

    [System.Serializable]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(Namespace = "http://schemas.xmlsoap.org/ws/2004/08/addressing")]
    public partial class AttributedURI : System.ComponentModel.INotifyPropertyChanged {
        private string valueField;
        private System.Xml.XmlAttribute[] anyAttrField;
        [System.Xml.Serialization.XmlText]
        public string Value {
            get {
                return valueField;
            }
            set {
                valueField = value;
                RaisePropertyChanged("Value");
            }
        }
        [System.Xml.Serialization.XmlAnyAttribute]
        public System.Xml.XmlAttribute[] AnyAttr {
            get {
                return anyAttrField;
            }
            set {
                anyAttrField = value;
                RaisePropertyChanged("AnyAttr");
            }
        }
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
        public AttributedURI() {
        }
    }

    [System.Serializable]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(Namespace = "http://schemas.xmlsoap.org/ws/2004/08/addressing")]
    public partial class Relationship : System.ComponentModel.INotifyPropertyChanged {
        private System.Xml.XmlQualifiedName relationshipTypeField;
        private string valueField;
        private System.Xml.XmlAttribute[] anyAttrField;
        [System.Xml.Serialization.XmlAttribute]
        public System.Xml.XmlQualifiedName RelationshipType {
            get {
                return relationshipTypeField;
            }
            set {
                relationshipTypeField = value;
                RaisePropertyChanged("RelationshipType");
            }
        }
        [System.Xml.Serialization.XmlText]
        public string Value {
            get {
                return valueField;
            }
            set {
                valueField = value;
                RaisePropertyChanged("Value");
            }
        }
        [System.Xml.Serialization.XmlAnyAttribute]
        public System.Xml.XmlAttribute[] AnyAttr {
            get {
                return anyAttrField;
            }
            set {
                anyAttrField = value;
                RaisePropertyChanged("AnyAttr");
            }
        }
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
        public Relationship() {
        }
    }

    [System.Serializable]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(Namespace = "http://schemas.xmlsoap.org/ws/2004/08/addressing")]
    public partial class EndpointReferenceType : System.ComponentModel.INotifyPropertyChanged {
        private AttributedURI addressField;
        private System.Xml.XmlAttribute[] anyAttrField;
        [System.Xml.Serialization.XmlElement(Order = 0)]
        public AttributedURI Address {
            get {
                return addressField;
            }
            set {
                addressField = value;
                RaisePropertyChanged("Address");
            }
        }
        [System.Xml.Serialization.XmlAnyAttribute]
        public System.Xml.XmlAttribute[] AnyAttr {
            get {
                return anyAttrField;
            }
            set {
                anyAttrField = value;
                RaisePropertyChanged("AnyAttr");
            }
        }
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
        public EndpointReferenceType() {
        }
    }

    [System.Serializable]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(AnonymousType = true, Namespace = "http://www.opentravel.org/OTA/2003/05")]
    [System.Xml.Serialization.XmlRoot(Namespace = "http://www.opentravel.org/OTA/2003/05", IsNullable = false)]
    public partial class OTA_ReadRQ : System.ComponentModel.INotifyPropertyChanged {
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
        public OTA_ReadRQ() {
        }
    }

    [System.Serializable]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(AnonymousType = true, Namespace = "http://www.opentravel.org/OTA/2003/05")]
    [System.Xml.Serialization.XmlRoot(Namespace = "http://www.opentravel.org/OTA/2003/05", IsNullable = false)]
    public partial class OTA_ResRetrieveRS : System.ComponentModel.INotifyPropertyChanged {
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
        public OTA_ResRetrieveRS() {
        }
    }

    [System.Serializable]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(AnonymousType = true, Namespace = "http://www.opentravel.org/OTA/2003/05")]
    [System.Xml.Serialization.XmlRoot(Namespace = "http://www.opentravel.org/OTA/2003/05", IsNullable = false)]
    public partial class OTA_HotelResNotifRQ : System.ComponentModel.INotifyPropertyChanged {
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
        public OTA_HotelResNotifRQ() {
        }
    }

    [System.Serializable]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(AnonymousType = true, Namespace = "http://www.opentravel.org/OTA/2003/05")]
    [System.Xml.Serialization.XmlRoot(Namespace = "http://www.opentravel.org/OTA/2003/05", IsNullable = false)]
    public partial class OTA_HotelResNotifRS : System.ComponentModel.INotifyPropertyChanged {
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
        public OTA_HotelResNotifRS() {
        }
    }

    [System.Serializable]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(AnonymousType = true, Namespace = "http://www.opentravel.org/OTA/2003/05")]
    [System.Xml.Serialization.XmlRoot(Namespace = "http://www.opentravel.org/OTA/2003/05", IsNullable = false)]
    public partial class OTA_HotelBookingRuleNotifRQ : System.ComponentModel.INotifyPropertyChanged {
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
        public OTA_HotelBookingRuleNotifRQ() {
        }
    }

    [System.Serializable]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(AnonymousType = true, Namespace = "http://www.opentravel.org/OTA/2003/05")]
    [System.Xml.Serialization.XmlRoot(Namespace = "http://www.opentravel.org/OTA/2003/05", IsNullable = false)]
    public partial class OTA_PingRQ : System.ComponentModel.INotifyPropertyChanged {
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
        public OTA_PingRQ() {
        }
    }

    [System.Serializable]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(AnonymousType = true, Namespace = "http://www.opentravel.org/OTA/2003/05")]
    [System.Xml.Serialization.XmlRoot(Namespace = "http://www.opentravel.org/OTA/2003/05", IsNullable = false)]
    public partial class OTA_PingRS : System.ComponentModel.INotifyPropertyChanged {
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
        public OTA_PingRS() {
        }
    }

    [System.Serializable]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(AnonymousType = true, Namespace = "http://www.opentravel.org/OTA/2003/05")]
    [System.Xml.Serialization.XmlRoot(Namespace = "http://www.opentravel.org/OTA/2003/05", IsNullable = false)]
    public partial class OTA_HotelInvCountNotifRQ : System.ComponentModel.INotifyPropertyChanged {
        private SourceType[] pOSField;
        private UniqueID_Type uniqueIDField;
        private InvCountType inventoriesField;
        private decimal versionField;
        [System.Xml.Serialization.XmlArray(Order = 0)]
        [System.Xml.Serialization.XmlArrayItem("Source", IsNullable = false)]
        public SourceType[] POS {
            get {
                return pOSField;
            }
            set {
                pOSField = value;
                RaisePropertyChanged("POS");
            }
        }
        [System.Xml.Serialization.XmlElement(Order = 1)]
        public UniqueID_Type UniqueID {
            get {
                return uniqueIDField;
            }
            set {
                uniqueIDField = value;
                RaisePropertyChanged("UniqueID");
            }
        }
        [System.Xml.Serialization.XmlElement(Order = 2)]
        public InvCountType Inventories {
            get {
                return inventoriesField;
            }
            set {
                inventoriesField = value;
                RaisePropertyChanged("Inventories");
            }
        }
        [System.Xml.Serialization.XmlAttribute]
        public decimal Version {
            get {
                return versionField;
            }
            set {
                versionField = value;
                RaisePropertyChanged("Version");
            }
        }
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
        public OTA_HotelInvCountNotifRQ() {
        }
    }

    [System.Serializable]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(AnonymousType = true, Namespace = "http://www.opentravel.org/OTA/2003/05")]
    [System.Xml.Serialization.XmlRoot(Namespace = "http://www.opentravel.org/OTA/2003/05", IsNullable = false)]
    public partial class OTA_HotelInvCountNotifRS : System.ComponentModel.INotifyPropertyChanged {
        private object[] itemsField;
        [System.Xml.Serialization.XmlElement("Errors", typeof(ErrorsType), Order = 0)]
        [System.Xml.Serialization.XmlElement("Success", typeof(SuccessType), Order = 0)]
        [System.Xml.Serialization.XmlElement("Warnings", typeof(WarningsType), Order = 0)]
        public object[] Items {
            get {
                return itemsField;
            }
            set {
                itemsField = value;
                RaisePropertyChanged("Items");
            }
        }
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
        public OTA_HotelInvCountNotifRS() {
        }
    }

    [System.Serializable]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public partial class MessageAcknowledgementType : System.ComponentModel.INotifyPropertyChanged {
        private object[] itemsField;
        [System.Xml.Serialization.XmlElement("Errors", typeof(ErrorsType), Order = 0)]
        [System.Xml.Serialization.XmlElement("Success", typeof(SuccessType), Order = 0)]
        [System.Xml.Serialization.XmlElement("Warnings", typeof(WarningsType), Order = 0)]
        public object[] Items {
            get {
                return itemsField;
            }
            set {
                itemsField = value;
                RaisePropertyChanged("Items");
            }
        }
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
        public MessageAcknowledgementType() {
        }
    }

    [System.Serializable]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public partial class SuccessType : System.ComponentModel.INotifyPropertyChanged {
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
        public SuccessType() {
        }
    }

    [System.Serializable]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public partial class WarningsType : System.ComponentModel.INotifyPropertyChanged {
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
        public WarningsType() {
        }
    }

    [System.Serializable]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public partial class ErrorsType : System.ComponentModel.INotifyPropertyChanged {
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
        public ErrorsType() {
        }
    }

    [System.Serializable]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public partial class SourceType : System.ComponentModel.INotifyPropertyChanged {
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
        public SourceType() {
        }
    }

    [System.Serializable]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public partial class InvCountType : System.ComponentModel.INotifyPropertyChanged {
        private BaseInvCountType[] inventoryField;
        private string hotelCodeField;
        [System.Xml.Serialization.XmlElement("Inventory", Order = 0)]
        public BaseInvCountType[] Inventory {
            get {
                return inventoryField;
            }
            set {
                inventoryField = value;
                RaisePropertyChanged("Inventory");
            }
        }
        [System.Xml.Serialization.XmlAttribute]
        public string HotelCode {
            get {
                return hotelCodeField;
            }
            set {
                hotelCodeField = value;
                RaisePropertyChanged("HotelCode");
            }
        }
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
        public InvCountType() {
        }
    }

    [System.Serializable]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public partial class BaseInvCountType : System.ComponentModel.INotifyPropertyChanged {
        private StatusApplicationControlType statusApplicationControlField;
        private BaseInvCountTypeInvCount[] invCountsField;
        [System.Xml.Serialization.XmlElement(Order = 0)]
        public StatusApplicationControlType StatusApplicationControl {
            get {
                return statusApplicationControlField;
            }
            set {
                statusApplicationControlField = value;
                RaisePropertyChanged("StatusApplicationControl");
            }
        }
        [System.Xml.Serialization.XmlArray(Order = 1)]
        [System.Xml.Serialization.XmlArrayItem("InvCount", IsNullable = false)]
        public BaseInvCountTypeInvCount[] InvCounts {
            get {
                return invCountsField;
            }
            set {
                invCountsField = value;
                RaisePropertyChanged("InvCounts");
            }
        }
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
        public BaseInvCountType() {
        }
    }

    [System.Serializable]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(AnonymousType = true, Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public partial class BaseInvCountTypeInvCount : System.ComponentModel.INotifyPropertyChanged {
        private string countTypeField;
        private string countField;
        [System.Xml.Serialization.XmlAttribute]
        public string CountType {
            get {
                return countTypeField;
            }
            set {
                countTypeField = value;
                RaisePropertyChanged("CountType");
            }
        }
        [System.Xml.Serialization.XmlAttribute]
        public string Count {
            get {
                return countField;
            }
            set {
                countField = value;
                RaisePropertyChanged("Count");
            }
        }
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
        public BaseInvCountTypeInvCount() {
        }
    }

    [System.Serializable]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public partial class StatusApplicationControlType : System.ComponentModel.INotifyPropertyChanged {
        private string startField;
        private string endField;
        private string ratePlanCodeField;
        private string invTypeCodeField;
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
        public string RatePlanCode {
            get {
                return ratePlanCodeField;
            }
            set {
                ratePlanCodeField = value;
                RaisePropertyChanged("RatePlanCode");
            }
        }
        [System.Xml.Serialization.XmlAttribute]
        public string InvTypeCode {
            get {
                return invTypeCodeField;
            }
            set {
                invTypeCodeField = value;
                RaisePropertyChanged("InvTypeCode");
            }
        }
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
        public StatusApplicationControlType() {
        }
    }

    [System.Serializable]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(AnonymousType = true, Namespace = "http://www.opentravel.org/OTA/2003/05")]
    [System.Xml.Serialization.XmlRoot(Namespace = "http://www.opentravel.org/OTA/2003/05", IsNullable = false)]
    public partial class OTA_HotelRateAmountNotifRQ : System.ComponentModel.INotifyPropertyChanged {
        private OTA_HotelRateAmountNotifRQRateAmountMessages rateAmountMessagesField;
        [System.Xml.Serialization.XmlElement(Order = 0)]
        public OTA_HotelRateAmountNotifRQRateAmountMessages RateAmountMessages {
            get {
                return rateAmountMessagesField;
            }
            set {
                rateAmountMessagesField = value;
                RaisePropertyChanged("RateAmountMessages");
            }
        }
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
        public OTA_HotelRateAmountNotifRQ() {
        }
    }

    [System.Serializable]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(AnonymousType = true, Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public partial class OTA_HotelRateAmountNotifRQRateAmountMessages : System.ComponentModel.INotifyPropertyChanged {
        private RateAmountMessageType[] rateAmountMessageField;
        private string hotelCodeField;
        [System.Xml.Serialization.XmlElement("RateAmountMessage", Order = 0)]
        public RateAmountMessageType[] RateAmountMessage {
            get {
                return rateAmountMessageField;
            }
            set {
                rateAmountMessageField = value;
                RaisePropertyChanged("RateAmountMessage");
            }
        }
        [System.Xml.Serialization.XmlAttribute]
        public string HotelCode {
            get {
                return hotelCodeField;
            }
            set {
                hotelCodeField = value;
                RaisePropertyChanged("HotelCode");
            }
        }
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
        public OTA_HotelRateAmountNotifRQRateAmountMessages() {
        }
    }

    [System.Serializable]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public partial class RateAmountMessageType : System.ComponentModel.INotifyPropertyChanged {
        private StatusApplicationControlType statusApplicationControlField;
        private RateAmountMessageTypeRate[] ratesField;
        private string locatorIDField;
        [System.Xml.Serialization.XmlElement(Order = 0)]
        public StatusApplicationControlType StatusApplicationControl {
            get {
                return statusApplicationControlField;
            }
            set {
                statusApplicationControlField = value;
                RaisePropertyChanged("StatusApplicationControl");
            }
        }
        [System.Xml.Serialization.XmlArray(Order = 1)]
        [System.Xml.Serialization.XmlArrayItem("Rate", IsNullable = false)]
        public RateAmountMessageTypeRate[] Rates {
            get {
                return ratesField;
            }
            set {
                ratesField = value;
                RaisePropertyChanged("Rates");
            }
        }
        [System.Xml.Serialization.XmlAttribute]
        public string LocatorID {
            get {
                return locatorIDField;
            }
            set {
                locatorIDField = value;
                RaisePropertyChanged("LocatorID");
            }
        }
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
        public RateAmountMessageType() {
        }
    }

    [System.Serializable]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(AnonymousType = true, Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public partial class RateAmountMessageTypeRate : RateUploadType {
        public RateAmountMessageTypeRate() {
        }
    }

    [System.Serializable]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public partial class TotalType : System.ComponentModel.INotifyPropertyChanged {
        private decimal amountBeforeTaxField;
        private bool amountBeforeTaxFieldSpecified;
        private decimal amountAfterTaxField;
        private bool amountAfterTaxFieldSpecified;
        private string currencyCodeField;
        [System.Xml.Serialization.XmlAttribute]
        public decimal AmountBeforeTax {
            get {
                return amountBeforeTaxField;
            }
            set {
                amountBeforeTaxField = value;
                RaisePropertyChanged("AmountBeforeTax");
            }
        }
        [System.Xml.Serialization.XmlIgnore]
        public bool AmountBeforeTaxSpecified {
            get {
                return amountBeforeTaxFieldSpecified;
            }
            set {
                amountBeforeTaxFieldSpecified = value;
                RaisePropertyChanged("AmountBeforeTaxSpecified");
            }
        }
        [System.Xml.Serialization.XmlAttribute]
        public decimal AmountAfterTax {
            get {
                return amountAfterTaxField;
            }
            set {
                amountAfterTaxField = value;
                RaisePropertyChanged("AmountAfterTax");
            }
        }
        [System.Xml.Serialization.XmlIgnore]
        public bool AmountAfterTaxSpecified {
            get {
                return amountAfterTaxFieldSpecified;
            }
            set {
                amountAfterTaxFieldSpecified = value;
                RaisePropertyChanged("AmountAfterTaxSpecified");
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
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
        public TotalType() {
        }
    }

    [System.Serializable]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public partial class CancelPenaltiesType : System.ComponentModel.INotifyPropertyChanged {
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
        public CancelPenaltiesType() {
        }
    }

    [System.Serializable]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public partial class FeeType : System.ComponentModel.INotifyPropertyChanged {
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
        public FeeType() {
        }
    }

    [System.Serializable]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public partial class GuaranteeType : System.ComponentModel.INotifyPropertyChanged {
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
        public GuaranteeType() {
        }
    }

    [System.Serializable]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public partial class HotelAdditionalChargesType : System.ComponentModel.INotifyPropertyChanged {
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
        public HotelAdditionalChargesType() {
        }
    }

    [System.Serializable]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public partial class UniqueID_Type : System.ComponentModel.INotifyPropertyChanged {
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
        public UniqueID_Type() {
        }
    }

    [System.Serializable]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(AnonymousType = true, Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public partial class RateUploadTypeAdditionalGuestAmount : System.ComponentModel.INotifyPropertyChanged {
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
        public RateUploadTypeAdditionalGuestAmount() {
        }
    }

    [System.Serializable]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(AnonymousType = true, Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public partial class RateUploadTypeMealsIncluded : System.ComponentModel.INotifyPropertyChanged {
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
        public RateUploadTypeMealsIncluded() {
        }
    }

    [System.Serializable]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(AnonymousType = true, Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public partial class RequiredPaymentsTypeGuaranteePayment : System.ComponentModel.INotifyPropertyChanged {
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
        public RequiredPaymentsTypeGuaranteePayment() {
        }
    }

    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Serializable]
    [System.Xml.Serialization.XmlType(Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public enum DayOfWeekType {
        Mon,
        Tue,
        Weds,
        Thur,
        Fri,
        Sat,
        Sun,
    }

    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Serializable]
    [System.Xml.Serialization.XmlType(Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public enum TimeUnitType {
        Year,
        Month,
        Week,
        Day,
        Hour,
        Second,
        FullDuration,
        Minute,
    }

    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Serializable]
    [System.Xml.Serialization.XmlType(Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public enum CoverageTextType {
        Supplement,
        Description,
        Limit,
        Deductible,
        Restriction,
    }

    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Serializable]
    [System.Xml.Serialization.XmlType(AnonymousType = true, Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public enum FormattedTextTextTypeTextFormat {
        PlainText,
        HTML,
    }

    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Serializable]
    [System.Xml.Serialization.XmlType(Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public enum ItemsChoiceType {
        Image,
        ListItem,
        Text,
        URL,
    }
}
