/*
 * Maps an XML Response element containing an Error child; a missing Code element leaves the
 * non-nullable Code at 0.
 */
using System;
using System.Xml.Serialization;

namespace ChannelManager.Model.Sysdat
{
    [Serializable]
    [XmlRoot(ElementName = "Response")]
    internal class SysdatResponse
    {
        public Error Error { get; set; }
    }

    [Serializable]
    public class Error
    {
        [XmlElement(IsNullable = true)]
        public int Code { get; set; }

        public string Description { get; set; }
    }
}
