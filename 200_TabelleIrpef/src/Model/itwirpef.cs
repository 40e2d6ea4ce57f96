using System.Xml.Serialization;

namespace TabelleIrpef.Model
{
    /// <summary>
    /// The extract of the municipal surcharges (the web service's EstrattoXmlAddizionaliComunali
    /// and the yearly file of the archive): no file of the checkout shows its layout, so its
    /// elements and attributes are the names the reader uses. Each municipality (by cadastral code)
    /// has its resolutions; each resolution its rates, exempt rows carrying the exemption.
    /// </summary>
    [XmlRoot("itwirpef")]
    public class itwirpef
    {
        [XmlAttribute]
        public string idevento { get; set; }

        [XmlElement("comune")]
        public comune[] comune { get; set; }
    }

    public class comune
    {
        [XmlAttribute]
        public string codicecatasto { get; set; }

        [XmlArrayItem("delibera")]
        public itwirpefComuneDelibereDelibera[] delibere { get; set; }
    }

    public class itwirpefComuneDelibereDelibera
    {
        /// <summary>S: the rates go by brackets.</summary>
        [XmlAttribute]
        public string tipocalcolo { get; set; }

        [XmlAttribute]
        public string note { get; set; }

        [XmlArrayItem("aliquota")]
        public itwirpefComuneDelibereDeliberaAliquoteAliquota[] aliquote { get; set; }
    }

    public class itwirpefComuneDelibereDeliberaAliquoteAliquota
    {
        [XmlAttribute]
        public string descrizione { get; set; }

        /// <summary>S: an exemption row, its amount in esenzione.</summary>
        [XmlAttribute]
        public string esente { get; set; }

        [XmlAttribute]
        public string valore { get; set; }

        /// <summary>The bracket's upper limit.</summary>
        [XmlAttribute]
        public string a { get; set; }

        public itwirpefComuneDelibereDeliberaAliquoteAliquotaEsenzione esenzione { get; set; }
    }

    public class itwirpefComuneDelibereDeliberaAliquoteAliquotaEsenzione
    {
        [XmlAttribute]
        public string modalitacalcolo { get; set; }

        [XmlAttribute]
        public string importo { get; set; }
    }
}
