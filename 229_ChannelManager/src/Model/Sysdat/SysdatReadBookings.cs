using System;
using System.Collections.Generic;
using System.Xml.Serialization;

namespace ChannelManager.Model.Sysdat
{
    /// <summary>
    /// Read-bookings request. It shares the Website root with SysdatAuth and adds Function and
    /// Number elements.
    /// </summary>
    [Serializable]
    [XmlRoot(ElementName = "Website", Namespace = "")]
    public class SysdatReadBookings : SysdatAuth
    {
        public string Function { get; set; }
        /// <summary>
        /// Each list item becomes bridator own Number element in sequence, with no wrapping list
        /// element.
        /// </summary>
        [XmlElement(ElementName = "Number",Namespace = "")]
        public List<Number> Number { get; set; }
    }

    [Serializable]
    [XmlRoot(ElementName = "Number", Namespace = "")]
    public class Number
    {
        /// <summary>
        /// HotelCode is written as an attribute and Value as the element's text.
        /// </summary>
        [XmlAttribute(AttributeName = "HotelCode")]
        public string HotelCode { get; set; }
        [XmlText]
        public string Value { get; set; }
    }
}
