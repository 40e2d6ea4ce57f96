using System.Xml.Serialization;

namespace Aziende.Model.Addons
{
    /// <summary>
    /// Root of a UniEmens file: the companies declared, each with its contribution positions.
    /// </summary>
    [XmlRoot(Namespace = "", IsNullable = false)]
    public class DenunceMensili
    {
        [XmlElement("Azienda")]
        public Azienda[] Azienda { get; set; }
    }
}
