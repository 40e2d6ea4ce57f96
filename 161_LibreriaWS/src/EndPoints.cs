/*
 * Builds ready-to-use SOAP client proxies, one static factory per remote service, with each call
 * returning a new client that nothing here keeps or reuses. Most factories pass only a named
 * endpoint configuration from the generated client class, so the address and binding come from
 * that generated code. The two factories that take a url instead build a BasicHttpBinding in code
 * and point it at the given address.
 */
using System;
using LibreriaWS.WSAttivazioni;

namespace LibreriaWS
{
    public static class EndPoints
    {
        #region WSAttivazioni
        public static WSAttivazioniSoapClient CreaIstanzaWSAttivazioni()
        {
            // The enum value alone selects binding and address, so the endpoint cannot be changed
            // through this method's callers.
            WSAttivazioniSoapClient ws = new WSAttivazioniSoapClient(WSAttivazioniSoapClient.EndpointConfiguration.WSAttivazioniSoap);
            return ws;
        }
        #endregion

        #region WSInterventi
        public static WSInterventi.WSInterventiSoapClient CreaIstanzaWSInterventi()
        {
            WSInterventi.WSInterventiSoapClient ws = new WSInterventi.WSInterventiSoapClient(WSInterventi.WSInterventiSoapClient.EndpointConfiguration.WSInterventiSoap);
            return ws;
        }
        #endregion 

        #region WSCloud
        public static WSCloud.WSCloudSoapClient CreaIstanzaWSCloud()
        {
            WSCloud.WSCloudSoapClient ws = new WSCloud.WSCloudSoapClient(WSCloud.WSCloudSoapClient.EndpointConfiguration.WSCloudSoap);
            return ws;
        }
        #endregion

        #region WSEstrattoAddizionali
        public static EstrattoAddizionali.WSSoapClient CreaIstanzaEstrattoAddizionali()
        {
            EstrattoAddizionali.WSSoapClient ws = new EstrattoAddizionali.WSSoapClient(EstrattoAddizionali.WSSoapClient.EndpointConfiguration.WSSoap);
            return ws;
        }
        #endregion

        #region WSPresenze
        public static WSPresenze.WSPresenzeSoapClient CreaIstanzaWSPresenze()
        {
            WSPresenze.WSPresenzeSoapClient ws = new WSPresenze.WSPresenzeSoapClient(WSPresenze.WSPresenzeSoapClient.EndpointConfiguration.WSPresenzeSoap);
            return ws;
        }
        #endregion

        #region WSUpdateContratti
        public static WSUpdateContratti.UpdateContrattiSoapClient CreaIstanzaWSUpdateContratti()
        {
            WSUpdateContratti.UpdateContrattiSoapClient ws = new WSUpdateContratti.UpdateContrattiSoapClient(WSUpdateContratti.UpdateContrattiSoapClient.EndpointConfiguration.UpdateContrattiSoap);
            return ws;
        }
        #endregion

        #region WSSimpleBooking 
        public static wssimplebooking.XmlServiceSoapClient CreaIstanzaWSSimpleBooking()
        {
            wssimplebooking.XmlServiceSoapClient ws = new wssimplebooking.XmlServiceSoapClient(wssimplebooking.XmlServiceSoapClient.EndpointConfiguration.XmlServiceSoap);
            return ws;
        }
        #endregion

        #region WSSoltourism 
        public static wssoltourism.pmsSoapClient CreaIstanzaWSSoltourism()
        {
            wssoltourism.pmsSoapClient ws = new wssoltourism.pmsSoapClient(wssoltourism.pmsSoapClient.EndpointConfiguration.pmsSoap);
            return ws;
        }
        #endregion

        #region WSAlloggiatiWeb 
        public static WSAlloggiatiWeb.ServiceSoapClient CreaIstanzaWSAlloggiatiWeb()
        {
            WSAlloggiatiWeb.ServiceSoapClient ws = new WSAlloggiatiWeb.ServiceSoapClient(WSAlloggiatiWeb.ServiceSoapClient.EndpointConfiguration.ServiceSoap);
            return ws;
        }
        #endregion

        #region WSSiteMinder
        public static WSSiteMinder.SiteConnectServiceClient CreaIstanzaWSSiteMinder(string url)
        {

            // The binding is built in code rather than taken from a named configuration, so the
            // caller's url decides where requests go.
            var httpBinding = new System.ServiceModel.BasicHttpBinding();
            httpBinding.CloseTimeout = TimeSpan.FromMinutes(1);
            httpBinding.OpenTimeout = TimeSpan.FromMinutes(1);
            // Receiving is allowed ten minutes while opening, sending and closing each get one
            // minute.
            httpBinding.ReceiveTimeout = TimeSpan.FromMinutes(10);
            httpBinding.SendTimeout = TimeSpan.FromMinutes(1);
            // Transport mode means WCF secures the channel with HTTPS, so the url must use the
            // https scheme or WCF rejects it.
            httpBinding.Security.Mode = System.ServiceModel.BasicHttpSecurityMode.Transport;

            // A null url makes the EndpointAddress constructor throw before any client exists.
            WSSiteMinder.SiteConnectServiceClient ws = new WSSiteMinder.SiteConnectServiceClient(httpBinding, new System.ServiceModel.EndpointAddress(url));
            return ws;
        }

        /// <summary>
        /// Same binding as the factory above, except for the larger incoming message limit set
        /// below.
        /// </summary>
        public static WSSiteMinder.PmsXchangeService.PmsXchangeServiceClient CreaIstanzaWSSiteMinderPmsXchange(string url)
        {

            var httpBinding = new System.ServiceModel.BasicHttpBinding();
            httpBinding.CloseTimeout = TimeSpan.FromMinutes(1);
            httpBinding.OpenTimeout = TimeSpan.FromMinutes(1);
            httpBinding.ReceiveTimeout = TimeSpan.FromMinutes(10);
            httpBinding.SendTimeout = TimeSpan.FromMinutes(1);
            httpBinding.Security.Mode = System.ServiceModel.BasicHttpSecurityMode.Transport;
            // The WCF default limit on a received message is 65536 bytes; raising it to
            // Int32.MaxValue lets larger replies through instead of failing with a quota error,
            // which the SiteConnect factory above still would.
            httpBinding.MaxReceivedMessageSize = Int32.MaxValue;

            WSSiteMinder.PmsXchangeService.PmsXchangeServiceClient ws = new WSSiteMinder.PmsXchangeService.PmsXchangeServiceClient(httpBinding, new System.ServiceModel.EndpointAddress(url));
            return ws;
        }
        #endregion
    }
}
