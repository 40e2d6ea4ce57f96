/*
 * Credentials that XmlSerializer writes as four attributes on a root element named Website with no
 * namespace; SysdatReadBookings inherits them.
 */
using System;
using System.Xml.Serialization;

namespace ChannelManager.Model.Sysdat
{
    [Serializable]
    [XmlRoot(ElementName = "Website", Namespace = "")]
    public class SysdatAuth
    {
        [XmlAttribute]
        public string UserName { get; set; }
        [XmlAttribute]
        public string Password { get; set; }
        [XmlAttribute]
        public string PmsCode { get; set; }
        [XmlAttribute]
        public string HotelCode { get; set; }
    }
}
