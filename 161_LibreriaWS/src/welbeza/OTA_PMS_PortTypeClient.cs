namespace LibreriaWS.welbeza {
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    public class OTA_PMS_PortTypeClient : System.ServiceModel.ClientBase<OTA_PMS_PortType>, OTA_PMS_PortType {
        
        public OTA_PMS_PortTypeClient() {
        }
        
#if NETFRAMEWORK
        // These read the endpoint from the configuration file, which only .NET Framework's WCF
        // client has.
        public OTA_PMS_PortTypeClient(string endpointConfigurationName) : 
                base(endpointConfigurationName) {
        }
        
        public OTA_PMS_PortTypeClient(string endpointConfigurationName, string remoteAddress) : 
                base(endpointConfigurationName, remoteAddress) {
        }
        
        public OTA_PMS_PortTypeClient(string endpointConfigurationName, System.ServiceModel.EndpointAddress remoteAddress) : 
                base(endpointConfigurationName, remoteAddress) {
        }
        
#endif
        
        public OTA_PMS_PortTypeClient(System.ServiceModel.Channels.Binding binding, System.ServiceModel.EndpointAddress remoteAddress) : 
                base(binding, remoteAddress) {
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        LibreriaWS.welbeza.OTA_Read_RequestResponse LibreriaWS.welbeza.OTA_PMS_PortType.OTA_Read_Request(LibreriaWS.welbeza.OTA_Read_RequestRequest request) {
            return base.Channel.OTA_Read_Request(request);
        }
        
        public LibreriaWS.welbeza.Relationship OTA_Read_Request(LibreriaWS.welbeza.SecurityHeaderType Security, ref LibreriaWS.welbeza.AttributedURI MessageID, ref LibreriaWS.welbeza.AttributedURI To, ref LibreriaWS.welbeza.EndpointReferenceType From, ref LibreriaWS.welbeza.AttributedURI Action, LibreriaWS.welbeza.OTA_ReadRQ OTA_ReadRQ, out LibreriaWS.welbeza.OTA_ResRetrieveRS OTA_ResRetrieveRS) {
            LibreriaWS.welbeza.OTA_Read_RequestRequest inValue = new LibreriaWS.welbeza.OTA_Read_RequestRequest();
            inValue.Security = Security;
            inValue.MessageID = MessageID;
            inValue.To = To;
            inValue.From = From;
            inValue.Action = Action;
            inValue.OTA_ReadRQ = OTA_ReadRQ;
            LibreriaWS.welbeza.OTA_Read_RequestResponse retVal = ((LibreriaWS.welbeza.OTA_PMS_PortType)(this)).OTA_Read_Request(inValue);
            MessageID = retVal.MessageID;
            To = retVal.To;
            From = retVal.From;
            Action = retVal.Action;
            OTA_ResRetrieveRS = retVal.OTA_ResRetrieveRS;
            return retVal.RelatesTo;
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        System.Threading.Tasks.Task<LibreriaWS.welbeza.OTA_Read_RequestResponse> LibreriaWS.welbeza.OTA_PMS_PortType.OTA_Read_RequestAsync(LibreriaWS.welbeza.OTA_Read_RequestRequest request) {
            return base.Channel.OTA_Read_RequestAsync(request);
        }
        
        public System.Threading.Tasks.Task<LibreriaWS.welbeza.OTA_Read_RequestResponse> OTA_Read_RequestAsync(LibreriaWS.welbeza.SecurityHeaderType Security, LibreriaWS.welbeza.AttributedURI MessageID, LibreriaWS.welbeza.AttributedURI To, LibreriaWS.welbeza.EndpointReferenceType From, LibreriaWS.welbeza.AttributedURI Action, LibreriaWS.welbeza.OTA_ReadRQ OTA_ReadRQ) {
            LibreriaWS.welbeza.OTA_Read_RequestRequest inValue = new LibreriaWS.welbeza.OTA_Read_RequestRequest();
            inValue.Security = Security;
            inValue.MessageID = MessageID;
            inValue.To = To;
            inValue.From = From;
            inValue.Action = Action;
            inValue.OTA_ReadRQ = OTA_ReadRQ;
            return ((LibreriaWS.welbeza.OTA_PMS_PortType)(this)).OTA_Read_RequestAsync(inValue);
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        LibreriaWS.welbeza.OTA_HotelResNotif_RequestResponse LibreriaWS.welbeza.OTA_PMS_PortType.OTA_HotelResNotif_Request(LibreriaWS.welbeza.OTA_HotelResNotif_RequestRequest request) {
            return base.Channel.OTA_HotelResNotif_Request(request);
        }
        
        public LibreriaWS.welbeza.Relationship OTA_HotelResNotif_Request(LibreriaWS.welbeza.SecurityHeaderType Security, ref LibreriaWS.welbeza.AttributedURI MessageID, ref LibreriaWS.welbeza.AttributedURI To, ref LibreriaWS.welbeza.EndpointReferenceType From, ref LibreriaWS.welbeza.AttributedURI Action, LibreriaWS.welbeza.OTA_HotelResNotifRQ OTA_HotelResNotifRQ, out LibreriaWS.welbeza.OTA_HotelResNotifRS OTA_HotelResNotifRS) {
            LibreriaWS.welbeza.OTA_HotelResNotif_RequestRequest inValue = new LibreriaWS.welbeza.OTA_HotelResNotif_RequestRequest();
            inValue.Security = Security;
            inValue.MessageID = MessageID;
            inValue.To = To;
            inValue.From = From;
            inValue.Action = Action;
            inValue.OTA_HotelResNotifRQ = OTA_HotelResNotifRQ;
            LibreriaWS.welbeza.OTA_HotelResNotif_RequestResponse retVal = ((LibreriaWS.welbeza.OTA_PMS_PortType)(this)).OTA_HotelResNotif_Request(inValue);
            MessageID = retVal.MessageID;
            To = retVal.To;
            From = retVal.From;
            Action = retVal.Action;
            OTA_HotelResNotifRS = retVal.OTA_HotelResNotifRS;
            return retVal.RelatesTo;
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        System.Threading.Tasks.Task<LibreriaWS.welbeza.OTA_HotelResNotif_RequestResponse> LibreriaWS.welbeza.OTA_PMS_PortType.OTA_HotelResNotif_RequestAsync(LibreriaWS.welbeza.OTA_HotelResNotif_RequestRequest request) {
            return base.Channel.OTA_HotelResNotif_RequestAsync(request);
        }
        
        public System.Threading.Tasks.Task<LibreriaWS.welbeza.OTA_HotelResNotif_RequestResponse> OTA_HotelResNotif_RequestAsync(LibreriaWS.welbeza.SecurityHeaderType Security, LibreriaWS.welbeza.AttributedURI MessageID, LibreriaWS.welbeza.AttributedURI To, LibreriaWS.welbeza.EndpointReferenceType From, LibreriaWS.welbeza.AttributedURI Action, LibreriaWS.welbeza.OTA_HotelResNotifRQ OTA_HotelResNotifRQ) {
            LibreriaWS.welbeza.OTA_HotelResNotif_RequestRequest inValue = new LibreriaWS.welbeza.OTA_HotelResNotif_RequestRequest();
            inValue.Security = Security;
            inValue.MessageID = MessageID;
            inValue.To = To;
            inValue.From = From;
            inValue.Action = Action;
            inValue.OTA_HotelResNotifRQ = OTA_HotelResNotifRQ;
            return ((LibreriaWS.welbeza.OTA_PMS_PortType)(this)).OTA_HotelResNotif_RequestAsync(inValue);
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        LibreriaWS.welbeza.OTA_HotelInvCountNotif_RequestResponse LibreriaWS.welbeza.OTA_PMS_PortType.OTA_HotelInvCountNotif_Request(LibreriaWS.welbeza.OTA_HotelInvCountNotif_RequestRequest request) {
            return base.Channel.OTA_HotelInvCountNotif_Request(request);
        }
        
        public LibreriaWS.welbeza.Relationship OTA_HotelInvCountNotif_Request(LibreriaWS.welbeza.SecurityHeaderType Security, ref LibreriaWS.welbeza.AttributedURI MessageID, ref LibreriaWS.welbeza.AttributedURI To, ref LibreriaWS.welbeza.EndpointReferenceType From, ref LibreriaWS.welbeza.AttributedURI Action, LibreriaWS.welbeza.OTA_HotelInvCountNotifRQ OTA_HotelInvCountNotifRQ, out LibreriaWS.welbeza.OTA_HotelInvCountNotifRS OTA_HotelInvCountNotifRS) {
            LibreriaWS.welbeza.OTA_HotelInvCountNotif_RequestRequest inValue = new LibreriaWS.welbeza.OTA_HotelInvCountNotif_RequestRequest();
            inValue.Security = Security;
            inValue.MessageID = MessageID;
            inValue.To = To;
            inValue.From = From;
            inValue.Action = Action;
            inValue.OTA_HotelInvCountNotifRQ = OTA_HotelInvCountNotifRQ;
            LibreriaWS.welbeza.OTA_HotelInvCountNotif_RequestResponse retVal = ((LibreriaWS.welbeza.OTA_PMS_PortType)(this)).OTA_HotelInvCountNotif_Request(inValue);
            MessageID = retVal.MessageID;
            To = retVal.To;
            From = retVal.From;
            Action = retVal.Action;
            OTA_HotelInvCountNotifRS = retVal.OTA_HotelInvCountNotifRS;
            return retVal.RelatesTo;
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        System.Threading.Tasks.Task<LibreriaWS.welbeza.OTA_HotelInvCountNotif_RequestResponse> LibreriaWS.welbeza.OTA_PMS_PortType.OTA_HotelInvCountNotif_RequestAsync(LibreriaWS.welbeza.OTA_HotelInvCountNotif_RequestRequest request) {
            return base.Channel.OTA_HotelInvCountNotif_RequestAsync(request);
        }
        
        public System.Threading.Tasks.Task<LibreriaWS.welbeza.OTA_HotelInvCountNotif_RequestResponse> OTA_HotelInvCountNotif_RequestAsync(LibreriaWS.welbeza.SecurityHeaderType Security, LibreriaWS.welbeza.AttributedURI MessageID, LibreriaWS.welbeza.AttributedURI To, LibreriaWS.welbeza.EndpointReferenceType From, LibreriaWS.welbeza.AttributedURI Action, LibreriaWS.welbeza.OTA_HotelInvCountNotifRQ OTA_HotelInvCountNotifRQ) {
            LibreriaWS.welbeza.OTA_HotelInvCountNotif_RequestRequest inValue = new LibreriaWS.welbeza.OTA_HotelInvCountNotif_RequestRequest();
            inValue.Security = Security;
            inValue.MessageID = MessageID;
            inValue.To = To;
            inValue.From = From;
            inValue.Action = Action;
            inValue.OTA_HotelInvCountNotifRQ = OTA_HotelInvCountNotifRQ;
            return ((LibreriaWS.welbeza.OTA_PMS_PortType)(this)).OTA_HotelInvCountNotif_RequestAsync(inValue);
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        LibreriaWS.welbeza.OTA_HotelRateAmountNotif_RequestResponse LibreriaWS.welbeza.OTA_PMS_PortType.OTA_HotelRateAmountNotif_Request(LibreriaWS.welbeza.OTA_HotelRateAmountNotif_RequestRequest request) {
            return base.Channel.OTA_HotelRateAmountNotif_Request(request);
        }
        
        public LibreriaWS.welbeza.Relationship OTA_HotelRateAmountNotif_Request(LibreriaWS.welbeza.SecurityHeaderType Security, ref LibreriaWS.welbeza.AttributedURI MessageID, ref LibreriaWS.welbeza.AttributedURI To, ref LibreriaWS.welbeza.EndpointReferenceType From, ref LibreriaWS.welbeza.AttributedURI Action, LibreriaWS.welbeza.OTA_HotelRateAmountNotifRQ OTA_HotelRateAmountNotifRQ, out LibreriaWS.welbeza.MessageAcknowledgementType OTA_HotelRateAmountNotifRS) {
            LibreriaWS.welbeza.OTA_HotelRateAmountNotif_RequestRequest inValue = new LibreriaWS.welbeza.OTA_HotelRateAmountNotif_RequestRequest();
            inValue.Security = Security;
            inValue.MessageID = MessageID;
            inValue.To = To;
            inValue.From = From;
            inValue.Action = Action;
            inValue.OTA_HotelRateAmountNotifRQ = OTA_HotelRateAmountNotifRQ;
            LibreriaWS.welbeza.OTA_HotelRateAmountNotif_RequestResponse retVal = ((LibreriaWS.welbeza.OTA_PMS_PortType)(this)).OTA_HotelRateAmountNotif_Request(inValue);
            MessageID = retVal.MessageID;
            To = retVal.To;
            From = retVal.From;
            Action = retVal.Action;
            OTA_HotelRateAmountNotifRS = retVal.OTA_HotelRateAmountNotifRS;
            return retVal.RelatesTo;
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        System.Threading.Tasks.Task<LibreriaWS.welbeza.OTA_HotelRateAmountNotif_RequestResponse> LibreriaWS.welbeza.OTA_PMS_PortType.OTA_HotelRateAmountNotif_RequestAsync(LibreriaWS.welbeza.OTA_HotelRateAmountNotif_RequestRequest request) {
            return base.Channel.OTA_HotelRateAmountNotif_RequestAsync(request);
        }
        
        public System.Threading.Tasks.Task<LibreriaWS.welbeza.OTA_HotelRateAmountNotif_RequestResponse> OTA_HotelRateAmountNotif_RequestAsync(LibreriaWS.welbeza.SecurityHeaderType Security, LibreriaWS.welbeza.AttributedURI MessageID, LibreriaWS.welbeza.AttributedURI To, LibreriaWS.welbeza.EndpointReferenceType From, LibreriaWS.welbeza.AttributedURI Action, LibreriaWS.welbeza.OTA_HotelRateAmountNotifRQ OTA_HotelRateAmountNotifRQ) {
            LibreriaWS.welbeza.OTA_HotelRateAmountNotif_RequestRequest inValue = new LibreriaWS.welbeza.OTA_HotelRateAmountNotif_RequestRequest();
            inValue.Security = Security;
            inValue.MessageID = MessageID;
            inValue.To = To;
            inValue.From = From;
            inValue.Action = Action;
            inValue.OTA_HotelRateAmountNotifRQ = OTA_HotelRateAmountNotifRQ;
            return ((LibreriaWS.welbeza.OTA_PMS_PortType)(this)).OTA_HotelRateAmountNotif_RequestAsync(inValue);
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        LibreriaWS.welbeza.OTA_HotelBookingRuleNotif_RequestResponse LibreriaWS.welbeza.OTA_PMS_PortType.OTA_HotelBookingRuleNotif_Request(LibreriaWS.welbeza.OTA_HotelBookingRuleNotif_RequestRequest request) {
            return base.Channel.OTA_HotelBookingRuleNotif_Request(request);
        }
        
        public LibreriaWS.welbeza.Relationship OTA_HotelBookingRuleNotif_Request(LibreriaWS.welbeza.SecurityHeaderType Security, ref LibreriaWS.welbeza.AttributedURI MessageID, ref LibreriaWS.welbeza.AttributedURI To, ref LibreriaWS.welbeza.EndpointReferenceType From, ref LibreriaWS.welbeza.AttributedURI Action, LibreriaWS.welbeza.OTA_HotelBookingRuleNotifRQ OTA_HotelBookingRuleNotifRQ, out LibreriaWS.welbeza.MessageAcknowledgementType OTA_HotelBookingRuleNotifRS) {
            LibreriaWS.welbeza.OTA_HotelBookingRuleNotif_RequestRequest inValue = new LibreriaWS.welbeza.OTA_HotelBookingRuleNotif_RequestRequest();
            inValue.Security = Security;
            inValue.MessageID = MessageID;
            inValue.To = To;
            inValue.From = From;
            inValue.Action = Action;
            inValue.OTA_HotelBookingRuleNotifRQ = OTA_HotelBookingRuleNotifRQ;
            LibreriaWS.welbeza.OTA_HotelBookingRuleNotif_RequestResponse retVal = ((LibreriaWS.welbeza.OTA_PMS_PortType)(this)).OTA_HotelBookingRuleNotif_Request(inValue);
            MessageID = retVal.MessageID;
            To = retVal.To;
            From = retVal.From;
            Action = retVal.Action;
            OTA_HotelBookingRuleNotifRS = retVal.OTA_HotelBookingRuleNotifRS;
            return retVal.RelatesTo;
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        System.Threading.Tasks.Task<LibreriaWS.welbeza.OTA_HotelBookingRuleNotif_RequestResponse> LibreriaWS.welbeza.OTA_PMS_PortType.OTA_HotelBookingRuleNotif_RequestAsync(LibreriaWS.welbeza.OTA_HotelBookingRuleNotif_RequestRequest request) {
            return base.Channel.OTA_HotelBookingRuleNotif_RequestAsync(request);
        }
        
        public System.Threading.Tasks.Task<LibreriaWS.welbeza.OTA_HotelBookingRuleNotif_RequestResponse> OTA_HotelBookingRuleNotif_RequestAsync(LibreriaWS.welbeza.SecurityHeaderType Security, LibreriaWS.welbeza.AttributedURI MessageID, LibreriaWS.welbeza.AttributedURI To, LibreriaWS.welbeza.EndpointReferenceType From, LibreriaWS.welbeza.AttributedURI Action, LibreriaWS.welbeza.OTA_HotelBookingRuleNotifRQ OTA_HotelBookingRuleNotifRQ) {
            LibreriaWS.welbeza.OTA_HotelBookingRuleNotif_RequestRequest inValue = new LibreriaWS.welbeza.OTA_HotelBookingRuleNotif_RequestRequest();
            inValue.Security = Security;
            inValue.MessageID = MessageID;
            inValue.To = To;
            inValue.From = From;
            inValue.Action = Action;
            inValue.OTA_HotelBookingRuleNotifRQ = OTA_HotelBookingRuleNotifRQ;
            return ((LibreriaWS.welbeza.OTA_PMS_PortType)(this)).OTA_HotelBookingRuleNotif_RequestAsync(inValue);
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        LibreriaWS.welbeza.OTA_Ping_RequestResponse LibreriaWS.welbeza.OTA_PMS_PortType.OTA_Ping_Request(LibreriaWS.welbeza.OTA_Ping_RequestRequest request) {
            return base.Channel.OTA_Ping_Request(request);
        }
        
        public LibreriaWS.welbeza.Relationship OTA_Ping_Request(LibreriaWS.welbeza.SecurityHeaderType Security, ref LibreriaWS.welbeza.AttributedURI MessageID, ref LibreriaWS.welbeza.AttributedURI To, ref LibreriaWS.welbeza.EndpointReferenceType From, ref LibreriaWS.welbeza.AttributedURI Action, LibreriaWS.welbeza.OTA_PingRQ OTA_PingRQ, out LibreriaWS.welbeza.OTA_PingRS OTA_PingRS) {
            LibreriaWS.welbeza.OTA_Ping_RequestRequest inValue = new LibreriaWS.welbeza.OTA_Ping_RequestRequest();
            inValue.Security = Security;
            inValue.MessageID = MessageID;
            inValue.To = To;
            inValue.From = From;
            inValue.Action = Action;
            inValue.OTA_PingRQ = OTA_PingRQ;
            LibreriaWS.welbeza.OTA_Ping_RequestResponse retVal = ((LibreriaWS.welbeza.OTA_PMS_PortType)(this)).OTA_Ping_Request(inValue);
            MessageID = retVal.MessageID;
            To = retVal.To;
            From = retVal.From;
            Action = retVal.Action;
            OTA_PingRS = retVal.OTA_PingRS;
            return retVal.RelatesTo;
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        System.Threading.Tasks.Task<LibreriaWS.welbeza.OTA_Ping_RequestResponse> LibreriaWS.welbeza.OTA_PMS_PortType.OTA_Ping_RequestAsync(LibreriaWS.welbeza.OTA_Ping_RequestRequest request) {
            return base.Channel.OTA_Ping_RequestAsync(request);
        }
        
        public System.Threading.Tasks.Task<LibreriaWS.welbeza.OTA_Ping_RequestResponse> OTA_Ping_RequestAsync(LibreriaWS.welbeza.SecurityHeaderType Security, LibreriaWS.welbeza.AttributedURI MessageID, LibreriaWS.welbeza.AttributedURI To, LibreriaWS.welbeza.EndpointReferenceType From, LibreriaWS.welbeza.AttributedURI Action, LibreriaWS.welbeza.OTA_PingRQ OTA_PingRQ) {
            LibreriaWS.welbeza.OTA_Ping_RequestRequest inValue = new LibreriaWS.welbeza.OTA_Ping_RequestRequest();
            inValue.Security = Security;
            inValue.MessageID = MessageID;
            inValue.To = To;
            inValue.From = From;
            inValue.Action = Action;
            inValue.OTA_PingRQ = OTA_PingRQ;
            return ((LibreriaWS.welbeza.OTA_PMS_PortType)(this)).OTA_Ping_RequestAsync(inValue);
        }
    }
}
