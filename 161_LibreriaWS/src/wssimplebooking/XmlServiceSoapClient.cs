namespace LibreriaWS.wssimplebooking
{
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.3")]
    public class XmlServiceSoapClient : System.ServiceModel.ClientBase<XmlServiceSoap>, XmlServiceSoap
    {
        
        public XmlServiceSoapClient(EndpointConfiguration endpointConfiguration) : 
                base(XmlServiceSoapClient.GetBindingForEndpoint(endpointConfiguration), XmlServiceSoapClient.GetEndpointAddress(endpointConfiguration))
        {
            this.Endpoint.Name = endpointConfiguration.ToString();
        }
        
        public XmlServiceSoapClient(EndpointConfiguration endpointConfiguration, string remoteAddress) : 
                base(XmlServiceSoapClient.GetBindingForEndpoint(endpointConfiguration), new System.ServiceModel.EndpointAddress(remoteAddress))
        {
            this.Endpoint.Name = endpointConfiguration.ToString();
        }
        
        public XmlServiceSoapClient(EndpointConfiguration endpointConfiguration, System.ServiceModel.EndpointAddress remoteAddress) : 
                base(XmlServiceSoapClient.GetBindingForEndpoint(endpointConfiguration), remoteAddress)
        {
            this.Endpoint.Name = endpointConfiguration.ToString();
        }
        
        public XmlServiceSoapClient(System.ServiceModel.Channels.Binding binding, System.ServiceModel.EndpointAddress remoteAddress) : 
                base(binding, remoteAddress)
        {
        }
        
        public void DummyEndpoint()
        {
            this.Channel.DummyEndpoint();
        }
        
        public System.Threading.Tasks.Task DummyEndpointAsync()
        {
            return this.Channel.DummyEndpointAsync();
        }
        
        public void DummyJsonEndpoint()
        {
            this.Channel.DummyJsonEndpoint();
        }
        
        public System.Threading.Tasks.Task DummyJsonEndpointAsync()
        {
            return this.Channel.DummyJsonEndpointAsync();
        }
        
        public void TestMews()
        {
            this.Channel.TestMews();
        }
        
        public System.Threading.Tasks.Task TestMewsAsync()
        {
            return this.Channel.TestMewsAsync();
        }
        
        public void TestRms()
        {
            this.Channel.TestRms();
        }
        
        public System.Threading.Tasks.Task TestRmsAsync()
        {
            return this.Channel.TestRmsAsync();
        }
        
        public void TestAlpineBitsRez()
        {
            this.Channel.TestAlpineBitsRez();
        }
        
        public System.Threading.Tasks.Task TestAlpineBitsRezAsync()
        {
            return this.Channel.TestAlpineBitsRezAsync();
        }
        
        public void TestSiteMinderRez()
        {
            this.Channel.TestSiteMinderRez();
        }
        
        public System.Threading.Tasks.Task TestSiteMinderRezAsync()
        {
            return this.Channel.TestSiteMinderRezAsync();
        }
        
        public void TestRMSRez()
        {
            this.Channel.TestRMSRez();
        }
        
        public System.Threading.Tasks.Task TestRMSRezAsync()
        {
            return this.Channel.TestRMSRezAsync();
        }
        
        public void TestSimpleBookingRez()
        {
            this.Channel.TestSimpleBookingRez();
        }
        
        public System.Threading.Tasks.Task TestSimpleBookingRezAsync()
        {
            return this.Channel.TestSimpleBookingRezAsync();
        }
        
        public void TestProtelReservation()
        {
            this.Channel.TestProtelReservation();
        }
        
        public System.Threading.Tasks.Task TestProtelReservationAsync()
        {
            return this.Channel.TestProtelReservationAsync();
        }
        
        public void TestOracleOxiRez()
        {
            this.Channel.TestOracleOxiRez();
        }
        
        public System.Threading.Tasks.Task TestOracleOxiRezAsync()
        {
            return this.Channel.TestOracleOxiRezAsync();
        }
        
        public void TestGPDatiRez()
        {
            this.Channel.TestGPDatiRez();
        }
        
        public System.Threading.Tasks.Task TestGPDatiRezAsync()
        {
            return this.Channel.TestGPDatiRezAsync();
        }
        
        public void TestOracleSuite8Rez()
        {
            this.Channel.TestOracleSuite8Rez();
        }
        
        public System.Threading.Tasks.Task TestOracleSuite8RezAsync()
        {
            return this.Channel.TestOracleSuite8RezAsync();
        }
        
        public System.Xml.XmlNode AvailabilityRQ(string xml)
        {
            return this.Channel.AvailabilityRQ(xml);
        }
        
        public System.Threading.Tasks.Task<System.Xml.XmlNode> AvailabilityRQAsync(string xml)
        {
            return this.Channel.AvailabilityRQAsync(xml);
        }
        
        public System.Xml.XmlNode RateRQ(string xml)
        {
            return this.Channel.RateRQ(xml);
        }
        
        public System.Threading.Tasks.Task<System.Xml.XmlNode> RateRQAsync(string xml)
        {
            return this.Channel.RateRQAsync(xml);
        }
        
        public System.Xml.XmlNode RoomListRQ(string xml)
        {
            return this.Channel.RoomListRQ(xml);
        }
        
        public System.Threading.Tasks.Task<System.Xml.XmlNode> RoomListRQAsync(string xml)
        {
            return this.Channel.RoomListRQAsync(xml);
        }
        
        public System.Xml.XmlNode RateListRQ(string xml)
        {
            return this.Channel.RateListRQ(xml);
        }
        
        public System.Threading.Tasks.Task<System.Xml.XmlNode> RateListRQAsync(string xml)
        {
            return this.Channel.RateListRQAsync(xml);
        }
        
        public System.Xml.XmlNode ResRQ(string xml)
        {
            return this.Channel.ResRQ(xml);
        }
        
        public System.Threading.Tasks.Task<System.Xml.XmlNode> ResRQAsync(string xml)
        {
            return this.Channel.ResRQAsync(xml);
        }
        
        public System.Xml.XmlNode ResRS(string xml)
        {
            return this.Channel.ResRS(xml);
        }
        
        public System.Threading.Tasks.Task<System.Xml.XmlNode> ResRSAsync(string xml)
        {
            return this.Channel.ResRSAsync(xml);
        }
        
        public System.Xml.XmlNode ResRQ_v2(string xml)
        {
            return this.Channel.ResRQ_v2(xml);
        }
        
        public System.Threading.Tasks.Task<System.Xml.XmlNode> ResRQ_v2Async(string xml)
        {
            return this.Channel.ResRQ_v2Async(xml);
        }
        
        public System.Xml.XmlNode ProtelExport()
        {
            return this.Channel.ProtelExport();
        }
        
        public System.Threading.Tasks.Task<System.Xml.XmlNode> ProtelExportAsync()
        {
            return this.Channel.ProtelExportAsync();
        }
        
        public System.Xml.XmlNode ProtelReservationRequest()
        {
            return this.Channel.ProtelReservationRequest();
        }
        
        public System.Threading.Tasks.Task<System.Xml.XmlNode> ProtelReservationRequestAsync()
        {
            return this.Channel.ProtelReservationRequestAsync();
        }
        
        public System.Xml.XmlNode ProtelConfirmationRequest()
        {
            return this.Channel.ProtelConfirmationRequest();
        }
        
        public System.Threading.Tasks.Task<System.Xml.XmlNode> ProtelConfirmationRequestAsync()
        {
            return this.Channel.ProtelConfirmationRequestAsync();
        }
        
        public System.Xml.XmlNode Push()
        {
            return this.Channel.Push();
        }
        
        public System.Threading.Tasks.Task<System.Xml.XmlNode> PushAsync()
        {
            return this.Channel.PushAsync();
        }
        
        public System.Xml.XmlNode HotelAvailRQ()
        {
            return this.Channel.HotelAvailRQ();
        }
        
        public System.Threading.Tasks.Task<System.Xml.XmlNode> HotelAvailRQAsync()
        {
            return this.Channel.HotelAvailRQAsync();
        }
        
        public System.Xml.XmlNode HotelAvailGetRQ()
        {
            return this.Channel.HotelAvailGetRQ();
        }
        
        public System.Threading.Tasks.Task<System.Xml.XmlNode> HotelAvailGetRQAsync()
        {
            return this.Channel.HotelAvailGetRQAsync();
        }
        
        public System.Xml.XmlNode HotelResNotifRQ()
        {
            return this.Channel.HotelResNotifRQ();
        }
        
        public System.Threading.Tasks.Task<System.Xml.XmlNode> HotelResNotifRQAsync()
        {
            return this.Channel.HotelResNotifRQAsync();
        }
        
        public void AlpineBits()
        {
            this.Channel.AlpineBits();
        }
        
        public System.Threading.Tasks.Task AlpineBitsAsync()
        {
            return this.Channel.AlpineBitsAsync();
        }
        
        public System.Xml.XmlNode HotelBedsPush()
        {
            return this.Channel.HotelBedsPush();
        }
        
        public System.Threading.Tasks.Task<System.Xml.XmlNode> HotelBedsPushAsync()
        {
            return this.Channel.HotelBedsPushAsync();
        }
        
        public System.Xml.XmlNode TabletHotelsRequest()
        {
            return this.Channel.TabletHotelsRequest();
        }
        
        public System.Threading.Tasks.Task<System.Xml.XmlNode> TabletHotelsRequestAsync()
        {
            return this.Channel.TabletHotelsRequestAsync();
        }
        
        public System.Xml.XmlNode InItaliaDkRequest()
        {
            return this.Channel.InItaliaDkRequest();
        }
        
        public System.Threading.Tasks.Task<System.Xml.XmlNode> InItaliaDkRequestAsync()
        {
            return this.Channel.InItaliaDkRequestAsync();
        }
        
        public System.Xml.XmlNode InItaliaDkV2Request()
        {
            return this.Channel.InItaliaDkV2Request();
        }
        
        public System.Threading.Tasks.Task<System.Xml.XmlNode> InItaliaDkV2RequestAsync()
        {
            return this.Channel.InItaliaDkV2RequestAsync();
        }
        
        public System.Xml.XmlNode CTrip()
        {
            return this.Channel.CTrip();
        }
        
        public System.Threading.Tasks.Task<System.Xml.XmlNode> CTripAsync()
        {
            return this.Channel.CTripAsync();
        }
        
        public void BookingComPush()
        {
            this.Channel.BookingComPush();
        }
        
        public System.Threading.Tasks.Task BookingComPushAsync()
        {
            return this.Channel.BookingComPushAsync();
        }
        
        public System.Xml.XmlNode SiteMinderRequest()
        {
            return this.Channel.SiteMinderRequest();
        }
        
        public System.Threading.Tasks.Task<System.Xml.XmlNode> SiteMinderRequestAsync()
        {
            return this.Channel.SiteMinderRequestAsync();
        }
        
        public System.Xml.XmlNode SiteMinder()
        {
            return this.Channel.SiteMinder();
        }
        
        public System.Threading.Tasks.Task<System.Xml.XmlNode> SiteMinderAsync()
        {
            return this.Channel.SiteMinderAsync();
        }
        
        public System.Xml.XmlNode GPDati()
        {
            return this.Channel.GPDati();
        }
        
        public System.Threading.Tasks.Task<System.Xml.XmlNode> GPDatiAsync()
        {
            return this.Channel.GPDatiAsync();
        }
        
        public System.Xml.XmlNode IdeaS()
        {
            return this.Channel.IdeaS();
        }
        
        public System.Threading.Tasks.Task<System.Xml.XmlNode> IdeaSAsync()
        {
            return this.Channel.IdeaSAsync();
        }
        
        public System.Xml.XmlNode Wanup()
        {
            return this.Channel.Wanup();
        }
        
        public System.Threading.Tasks.Task<System.Xml.XmlNode> WanupAsync()
        {
            return this.Channel.WanupAsync();
        }
        
        public void Edreams()
        {
            this.Channel.Edreams();
        }
        
        public System.Threading.Tasks.Task EdreamsAsync()
        {
            return this.Channel.EdreamsAsync();
        }
        
        public System.Xml.XmlNode HotelsCombined()
        {
            return this.Channel.HotelsCombined();
        }
        
        public System.Threading.Tasks.Task<System.Xml.XmlNode> HotelsCombinedAsync()
        {
            return this.Channel.HotelsCombinedAsync();
        }
        
        public void OracleOxi()
        {
            this.Channel.OracleOxi();
        }
        
        public System.Threading.Tasks.Task OracleOxiAsync()
        {
            return this.Channel.OracleOxiAsync();
        }
        
        public System.Xml.XmlNode OracleSuite8()
        {
            return this.Channel.OracleSuite8();
        }
        
        public System.Threading.Tasks.Task<System.Xml.XmlNode> OracleSuite8Async()
        {
            return this.Channel.OracleSuite8Async();
        }
        
        public System.Xml.XmlNode RyanairRooms()
        {
            return this.Channel.RyanairRooms();
        }
        
        public System.Threading.Tasks.Task<System.Xml.XmlNode> RyanairRoomsAsync()
        {
            return this.Channel.RyanairRoomsAsync();
        }
        
        public System.Xml.XmlNode IEscape()
        {
            return this.Channel.IEscape();
        }
        
        public System.Threading.Tasks.Task<System.Xml.XmlNode> IEscapeAsync()
        {
            return this.Channel.IEscapeAsync();
        }
        
        public System.Xml.XmlNode WeekendDesk()
        {
            return this.Channel.WeekendDesk();
        }
        
        public System.Threading.Tasks.Task<System.Xml.XmlNode> WeekendDeskAsync()
        {
            return this.Channel.WeekendDeskAsync();
        }
        
        public System.Xml.XmlNode HyperGuest()
        {
            return this.Channel.HyperGuest();
        }
        
        public System.Threading.Tasks.Task<System.Xml.XmlNode> HyperGuestAsync()
        {
            return this.Channel.HyperGuestAsync();
        }
        
        public System.Xml.XmlNode Sardinia360RSV()
        {
            return this.Channel.Sardinia360RSV();
        }
        
        public System.Threading.Tasks.Task<System.Xml.XmlNode> Sardinia360RSVAsync()
        {
            return this.Channel.Sardinia360RSVAsync();
        }
        
        public System.Xml.XmlNode Travco()
        {
            return this.Channel.Travco();
        }
        
        public System.Threading.Tasks.Task<System.Xml.XmlNode> TravcoAsync()
        {
            return this.Channel.TravcoAsync();
        }
        
        public System.Xml.XmlNode HotelTonight()
        {
            return this.Channel.HotelTonight();
        }
        
        public System.Threading.Tasks.Task<System.Xml.XmlNode> HotelTonightAsync()
        {
            return this.Channel.HotelTonightAsync();
        }
        
        public System.Xml.XmlNode TravelGate()
        {
            return this.Channel.TravelGate();
        }
        
        public System.Threading.Tasks.Task<System.Xml.XmlNode> TravelGateAsync()
        {
            return this.Channel.TravelGateAsync();
        }
        
        public virtual System.Threading.Tasks.Task OpenAsync()
        {
            System.ServiceModel.ICommunicationObject communicationObject = this;
            return System.Threading.Tasks.Task.Factory.FromAsync(communicationObject.BeginOpen(null, null), new System.Action<System.IAsyncResult>(communicationObject.EndOpen));
        }
        
        public virtual System.Threading.Tasks.Task CloseAsync()
        {
            System.ServiceModel.ICommunicationObject communicationObject = this;
            return System.Threading.Tasks.Task.Factory.FromAsync(communicationObject.BeginClose(null, null), new System.Action<System.IAsyncResult>(communicationObject.EndClose));
        }
        
        private static System.ServiceModel.Channels.Binding GetBindingForEndpoint(EndpointConfiguration endpointConfiguration)
        {
            if (endpointConfiguration == EndpointConfiguration.XmlServiceSoap)
            {
                System.ServiceModel.BasicHttpBinding binding = new System.ServiceModel.BasicHttpBinding();
                binding.MaxBufferSize = int.MaxValue;
                binding.ReaderQuotas = System.Xml.XmlDictionaryReaderQuotas.Max;
                binding.MaxReceivedMessageSize = int.MaxValue;
                binding.AllowCookies = true;
                binding.Security.Mode = System.ServiceModel.BasicHttpSecurityMode.Transport;
                return binding;
            }
            if (endpointConfiguration == EndpointConfiguration.XmlServiceSoap12)
            {
                System.ServiceModel.Channels.CustomBinding binding = new System.ServiceModel.Channels.CustomBinding();
                System.ServiceModel.Channels.TextMessageEncodingBindingElement encoding = new System.ServiceModel.Channels.TextMessageEncodingBindingElement();
                encoding.MessageVersion = System.ServiceModel.Channels.MessageVersion.CreateVersion(System.ServiceModel.EnvelopeVersion.Soap12, System.ServiceModel.Channels.AddressingVersion.None);
                binding.Elements.Add(encoding);
                System.ServiceModel.Channels.HttpsTransportBindingElement transport = new System.ServiceModel.Channels.HttpsTransportBindingElement();
                transport.AllowCookies = true;
                transport.MaxBufferSize = int.MaxValue;
                transport.MaxReceivedMessageSize = int.MaxValue;
                binding.Elements.Add(transport);
                return binding;
            }
            throw new System.InvalidOperationException(string.Format("Could not find endpoint with name \'{0}\'.", endpointConfiguration));
        }
        
        private static System.ServiceModel.EndpointAddress GetEndpointAddress(EndpointConfiguration endpointConfiguration)
        {
            if (endpointConfiguration == EndpointConfiguration.XmlServiceSoap)
            {
                return new System.ServiceModel.EndpointAddress("https://xml.simplebooking.it/xmlservice.asmx");
            }
            if (endpointConfiguration == EndpointConfiguration.XmlServiceSoap12)
            {
                return new System.ServiceModel.EndpointAddress("https://xml.simplebooking.it/xmlservice.asmx");
            }
            throw new System.InvalidOperationException(string.Format("Could not find endpoint with name \'{0}\'.", endpointConfiguration));
        }
        
        public enum EndpointConfiguration
        {
            
            XmlServiceSoap = 0,
            
            XmlServiceSoap12 = 1,
        }
    }
}
