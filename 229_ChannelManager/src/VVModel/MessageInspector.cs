/*
 * Logs every outgoing WCF client request to a file: MessageInspectorBehavior, once added to an
 * endpoint, registers a MessageInspector on the client runtime, which writes each request's XML
 * text into a ChannelManager folder under the server's shared directory before it is sent, while
 * replies pass through untouched.
 */
using ChannelManager.Model.WuBook;
using ChannelManager.SimpleBooking.ModelConfermaPrenotazioni;
using ChannelManager.SimpleBooking.ModelPrenotazioni;
using Libreria;
using System;
using System.IO;
using System.ServiceModel;
using System.Windows;
using static ChannelManager.VVModel.GestioneTotalsendRates;
using System.ServiceModel.Channels;
using System.ServiceModel.Dispatcher;
using System.ServiceModel.Description;
using static System.Collections.Specialized.BitVector32;

namespace ChannelManager.VVModel
{
    public class  MessageInspector : IClientMessageInspector
    {


        public object BeforeSendRequest(ref Message request, IClientChannel channel)
        {
            string xmlPayload=request.ToString();
            // The file name carries a timestamp down to milliseconds, e.g.
            // OTA_PULL05032024143015123.xml, so each request gets bridator own file.
            StreamWriter file = new StreamWriter("\\\\" + Libreria.InfoGlobali.NomeServer + "\\" + Libreria.InfoGlobali.NomeCartellaCondivisa + "\\Telematici\\ChannelManager\\OTA_PULL" +  DateTime.Now.ToString("ddMMyyyyHHmmssfff") + ".xml");
            using (file)
            {
                file.Write(xmlPayload);
                file.Flush();
                file.Close();
            }
            // The returned text becomes the correlation state WCF hands to AfterReceiveReply,
            // which ignores it.
            return  xmlPayload;
        }
        public void AfterReceiveReply(ref Message reply, object correlationState)
        {

        }
    }
    public class MessageInspectorBehavior : IEndpointBehavior
    {
        public void Validate(ServiceEndpoint endpoint)
        {

        }

        public void AddBindingParameters(ServiceEndpoint endpoint, BindingParameterCollection bindingParameters)
        {

        }

        public void ApplyDispatchBehavior(ServiceEndpoint endpoint, EndpointDispatcher endpointDispatcher)
        {

        }

        /// <summary>
        /// Only this client hook does work; the other three behavior methods are empty.
        /// </summary>
        public void ApplyClientBehavior(ServiceEndpoint endpoint, ClientRuntime clientRuntime)
        {
            clientRuntime.ClientMessageInspectors.Add(
                new MessageInspector());
        }



    }

}
