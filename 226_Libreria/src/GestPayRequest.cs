/*
 * Builds a payment request: GestPayTransaction carries shop, amount, currency and buyer fields as
 * strings, and every instance creates its own paymentChannel already set to the EMAIL and QRCODE
 * channels.
 */
using System.Collections.Generic;


namespace Libreria
{
    //Chiamata ad eservice
    public class GestPayTransaction
    {
        public string shopLogin { get; set; }
        public string amount { get; set; }
        public string currency { get; set; }
        public string shopTransactionID { get; set; }
        public string buyerEmail { get; set; }
        /// <summary>
        /// Getter-only, so the channel object cannot be swapped, though its channelType array can
        /// still be reassigned or changed.
        /// </summary>
        public paymentChannel paymentChannel { get; } = new paymentChannel();
    }
    public class paymentChannel
    {
        public string[] channelType { get; set; }
        public paymentChannel()
        {
            List<string> lstChannel = new List<string>() { "EMAIL", "QRCODE" };
            channelType = lstChannel.ToArray();
        }
    }
}
