/*
 * Maps a SOAP envelope for XmlSerializer: the root element is Envelope in the SOAP envelope
 * namespace, with Header and Body children in that same namespace and TimeStamp and Version taken
 * from root attributes.
 */
namespace ChannelManager.Model.Sysdat
{
    using System;
    using System.Xml.Serialization;

    [System.Xml.Serialization.XmlRootAttribute(ElementName = "Envelope", Namespace = "http://schemas.xmlsoap.org/soap/envelope/")]
    public class UpdateAvailResponseEnvelope
    {
        [System.Xml.Serialization.XmlElement(ElementName = "Header", Namespace = "http://schemas.xmlsoap.org/soap/envelope/")]
        public UpdateAvailResponseHeader Header { get; set; }
        [System.Xml.Serialization.XmlElement(ElementName = "Body", Namespace = "http://schemas.xmlsoap.org/soap/envelope/")]
        public UpdateAvailResponseBody Body { get; set; }
        /// <summary>
        /// Kept as a string, so deserializing never fails on the timestamp format; parse it when a
        /// date is needed.
        /// </summary>
        [System.Xml.Serialization.XmlAttribute(AttributeName = "TimeStamp")]
        public string TimeStamp { get; set; }
        [System.Xml.Serialization.XmlAttribute(AttributeName = "Version")]
        public string Version { get; set; }
    }
    
}
