namespace LibreriaWS.wssimplebooking {
    using System;
    using System.Xml;
    using System.Xml.Serialization;
    
    
    [System.ServiceModel.ServiceContractAttribute(Namespace="http://SBXMLAgent.it/", ConfigurationName="LibreriaWS.wssimplebooking.XmlServiceSoap")]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.3")]
    public interface XmlServiceSoap {
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/DummyEndpoint", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void DummyEndpoint();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/DummyEndpoint", ReplyAction="*")]
        System.Threading.Tasks.Task DummyEndpointAsync();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/DummyJsonEndpoint", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void DummyJsonEndpoint();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/DummyJsonEndpoint", ReplyAction="*")]
        System.Threading.Tasks.Task DummyJsonEndpointAsync();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/TestMews", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void TestMews();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/TestMews", ReplyAction="*")]
        System.Threading.Tasks.Task TestMewsAsync();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/TestRms", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void TestRms();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/TestRms", ReplyAction="*")]
        System.Threading.Tasks.Task TestRmsAsync();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/TestAlpineBitsRez", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void TestAlpineBitsRez();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/TestAlpineBitsRez", ReplyAction="*")]
        System.Threading.Tasks.Task TestAlpineBitsRezAsync();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/TestSiteMinderRez", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void TestSiteMinderRez();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/TestSiteMinderRez", ReplyAction="*")]
        System.Threading.Tasks.Task TestSiteMinderRezAsync();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/TestRMSRez", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void TestRMSRez();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/TestRMSRez", ReplyAction="*")]
        System.Threading.Tasks.Task TestRMSRezAsync();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/TestSimpleBookingRez", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void TestSimpleBookingRez();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/TestSimpleBookingRez", ReplyAction="*")]
        System.Threading.Tasks.Task TestSimpleBookingRezAsync();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/TestProtelReservation", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void TestProtelReservation();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/TestProtelReservation", ReplyAction="*")]
        System.Threading.Tasks.Task TestProtelReservationAsync();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/TestOracleOxiRez", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void TestOracleOxiRez();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/TestOracleOxiRez", ReplyAction="*")]
        System.Threading.Tasks.Task TestOracleOxiRezAsync();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/TestGPDatiRez", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void TestGPDatiRez();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/TestGPDatiRez", ReplyAction="*")]
        System.Threading.Tasks.Task TestGPDatiRezAsync();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/TestOracleSuite8Rez", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void TestOracleSuite8Rez();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/TestOracleSuite8Rez", ReplyAction="*")]
        System.Threading.Tasks.Task TestOracleSuite8RezAsync();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/AvailabilityRQ", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        System.Xml.XmlNode AvailabilityRQ(string xml);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/AvailabilityRQ", ReplyAction="*")]
        System.Threading.Tasks.Task<System.Xml.XmlNode> AvailabilityRQAsync(string xml);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/RateRQ", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        System.Xml.XmlNode RateRQ(string xml);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/RateRQ", ReplyAction="*")]
        System.Threading.Tasks.Task<System.Xml.XmlNode> RateRQAsync(string xml);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/RoomListRQ", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        System.Xml.XmlNode RoomListRQ(string xml);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/RoomListRQ", ReplyAction="*")]
        System.Threading.Tasks.Task<System.Xml.XmlNode> RoomListRQAsync(string xml);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/RateListRQ", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        System.Xml.XmlNode RateListRQ(string xml);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/RateListRQ", ReplyAction="*")]
        System.Threading.Tasks.Task<System.Xml.XmlNode> RateListRQAsync(string xml);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/ResRQ", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        System.Xml.XmlNode ResRQ(string xml);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/ResRQ", ReplyAction="*")]
        System.Threading.Tasks.Task<System.Xml.XmlNode> ResRQAsync(string xml);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/ResRS", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        System.Xml.XmlNode ResRS(string xml);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/ResRS", ReplyAction="*")]
        System.Threading.Tasks.Task<System.Xml.XmlNode> ResRSAsync(string xml);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/ResRQ_v2", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        System.Xml.XmlNode ResRQ_v2(string xml);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/ResRQ_v2", ReplyAction="*")]
        System.Threading.Tasks.Task<System.Xml.XmlNode> ResRQ_v2Async(string xml);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/ProtelExport", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        System.Xml.XmlNode ProtelExport();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/ProtelExport", ReplyAction="*")]
        System.Threading.Tasks.Task<System.Xml.XmlNode> ProtelExportAsync();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/ProtelReservationRequest", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        System.Xml.XmlNode ProtelReservationRequest();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/ProtelReservationRequest", ReplyAction="*")]
        System.Threading.Tasks.Task<System.Xml.XmlNode> ProtelReservationRequestAsync();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/ProtelConfirmationRequest", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        System.Xml.XmlNode ProtelConfirmationRequest();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/ProtelConfirmationRequest", ReplyAction="*")]
        System.Threading.Tasks.Task<System.Xml.XmlNode> ProtelConfirmationRequestAsync();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/Push", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        System.Xml.XmlNode Push();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/Push", ReplyAction="*")]
        System.Threading.Tasks.Task<System.Xml.XmlNode> PushAsync();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/HotelAvailRQ", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        System.Xml.XmlNode HotelAvailRQ();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/HotelAvailRQ", ReplyAction="*")]
        System.Threading.Tasks.Task<System.Xml.XmlNode> HotelAvailRQAsync();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/HotelAvailGetRQ", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        System.Xml.XmlNode HotelAvailGetRQ();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/HotelAvailGetRQ", ReplyAction="*")]
        System.Threading.Tasks.Task<System.Xml.XmlNode> HotelAvailGetRQAsync();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/HotelResNotifRQ", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        System.Xml.XmlNode HotelResNotifRQ();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/HotelResNotifRQ", ReplyAction="*")]
        System.Threading.Tasks.Task<System.Xml.XmlNode> HotelResNotifRQAsync();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/AlpineBits", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void AlpineBits();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/AlpineBits", ReplyAction="*")]
        System.Threading.Tasks.Task AlpineBitsAsync();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/HotelBedsPush", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        System.Xml.XmlNode HotelBedsPush();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/HotelBedsPush", ReplyAction="*")]
        System.Threading.Tasks.Task<System.Xml.XmlNode> HotelBedsPushAsync();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/TabletHotelsRequest", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        System.Xml.XmlNode TabletHotelsRequest();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/TabletHotelsRequest", ReplyAction="*")]
        System.Threading.Tasks.Task<System.Xml.XmlNode> TabletHotelsRequestAsync();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/InItaliaDkRequest", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        System.Xml.XmlNode InItaliaDkRequest();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/InItaliaDkRequest", ReplyAction="*")]
        System.Threading.Tasks.Task<System.Xml.XmlNode> InItaliaDkRequestAsync();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/InItaliaDkV2Request", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        System.Xml.XmlNode InItaliaDkV2Request();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/InItaliaDkV2Request", ReplyAction="*")]
        System.Threading.Tasks.Task<System.Xml.XmlNode> InItaliaDkV2RequestAsync();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/CTrip", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        System.Xml.XmlNode CTrip();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/CTrip", ReplyAction="*")]
        System.Threading.Tasks.Task<System.Xml.XmlNode> CTripAsync();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/BookingComPush", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void BookingComPush();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/BookingComPush", ReplyAction="*")]
        System.Threading.Tasks.Task BookingComPushAsync();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/SiteMinderRequest", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        System.Xml.XmlNode SiteMinderRequest();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/SiteMinderRequest", ReplyAction="*")]
        System.Threading.Tasks.Task<System.Xml.XmlNode> SiteMinderRequestAsync();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/SiteMinder", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        System.Xml.XmlNode SiteMinder();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/SiteMinder", ReplyAction="*")]
        System.Threading.Tasks.Task<System.Xml.XmlNode> SiteMinderAsync();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/GPDati", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        System.Xml.XmlNode GPDati();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/GPDati", ReplyAction="*")]
        System.Threading.Tasks.Task<System.Xml.XmlNode> GPDatiAsync();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/IdeaS", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        System.Xml.XmlNode IdeaS();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/IdeaS", ReplyAction="*")]
        System.Threading.Tasks.Task<System.Xml.XmlNode> IdeaSAsync();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/Wanup", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        System.Xml.XmlNode Wanup();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/Wanup", ReplyAction="*")]
        System.Threading.Tasks.Task<System.Xml.XmlNode> WanupAsync();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/Edreams", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void Edreams();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/Edreams", ReplyAction="*")]
        System.Threading.Tasks.Task EdreamsAsync();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/HotelsCombined", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        System.Xml.XmlNode HotelsCombined();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/HotelsCombined", ReplyAction="*")]
        System.Threading.Tasks.Task<System.Xml.XmlNode> HotelsCombinedAsync();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/OracleOxi", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void OracleOxi();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/OracleOxi", ReplyAction="*")]
        System.Threading.Tasks.Task OracleOxiAsync();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/OracleSuite8", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        System.Xml.XmlNode OracleSuite8();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/OracleSuite8", ReplyAction="*")]
        System.Threading.Tasks.Task<System.Xml.XmlNode> OracleSuite8Async();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/RyanairRooms", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        System.Xml.XmlNode RyanairRooms();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/RyanairRooms", ReplyAction="*")]
        System.Threading.Tasks.Task<System.Xml.XmlNode> RyanairRoomsAsync();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/IEscape", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        System.Xml.XmlNode IEscape();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/IEscape", ReplyAction="*")]
        System.Threading.Tasks.Task<System.Xml.XmlNode> IEscapeAsync();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/WeekendDesk", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        System.Xml.XmlNode WeekendDesk();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/WeekendDesk", ReplyAction="*")]
        System.Threading.Tasks.Task<System.Xml.XmlNode> WeekendDeskAsync();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/HyperGuest", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        System.Xml.XmlNode HyperGuest();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/HyperGuest", ReplyAction="*")]
        System.Threading.Tasks.Task<System.Xml.XmlNode> HyperGuestAsync();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/Sardinia360RSV", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        System.Xml.XmlNode Sardinia360RSV();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/Sardinia360RSV", ReplyAction="*")]
        System.Threading.Tasks.Task<System.Xml.XmlNode> Sardinia360RSVAsync();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/Travco", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        System.Xml.XmlNode Travco();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/Travco", ReplyAction="*")]
        System.Threading.Tasks.Task<System.Xml.XmlNode> TravcoAsync();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/HotelTonight", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        System.Xml.XmlNode HotelTonight();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/HotelTonight", ReplyAction="*")]
        System.Threading.Tasks.Task<System.Xml.XmlNode> HotelTonightAsync();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/TravelGate", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        System.Xml.XmlNode TravelGate();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://SBXMLAgent.it/TravelGate", ReplyAction="*")]
        System.Threading.Tasks.Task<System.Xml.XmlNode> TravelGateAsync();
    }
}
