/*
 * Declares the SOAP messages for the restore and FTP publish calls: each request and response
 * class is an unwrapped message contract whose single Body member becomes the operation's element
 * in the tempuri.org namespace, and the body classes hold the XML elements written inside it.
 */
namespace LibreriaWS.WSCloud {
    
    
    public partial class EseguiRipristinoBody {
        
        /// <summary>
        /// Order fixes this element's position in the body, and Unqualified writes it without a
        /// namespace.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, Order=1)]
        public string licenzauso;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, Order=2)]
        public string nomefilebackup;
    }
    
    public partial class PubblicaFTPBody {
        
        /// <summary>
        /// Order starts at 4, so these elements are written after any lower-ordered elements of the
        /// same body.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, Order=4)]
        public string nomefile;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, Order=5)]
        public string licenzauso;
    }
    
    [System.ServiceModel.MessageContractAttribute(IsWrapped = false)]
    public partial class EseguiRipristinoRequest {
        
        /// <summary>
        /// With IsWrapped false no wrapper is added, so this Name is the outermost body element.
        /// </summary>
        [System.ServiceModel.MessageBodyMemberAttribute(Name = "EseguiRipristino", Namespace = "http://tempuri.org/", Order = 0)]
        public EseguiRipristinoBody Body;
    }
    
    [System.ServiceModel.MessageContractAttribute(IsWrapped = false)]
    public partial class EseguiRipristinoResponse {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Name = "EseguiRipristinoResponse", Namespace = "http://tempuri.org/", Order = 0)]
        public EseguiRipristinoResponseBody Body;
    }
    
    [System.ServiceModel.MessageContractAttribute(IsWrapped = false)]
    public partial class PubblicaFTPRequest {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Name = "PubblicaFTP", Namespace = "http://tempuri.org/", Order = 0)]
        public PubblicaFTPBody Body;
    }
    
    [System.ServiceModel.MessageContractAttribute(IsWrapped = false)]
    public partial class PubblicaFTPResponse {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Name = "PubblicaFTPResponse", Namespace = "http://tempuri.org/", Order = 0)]
        public PubblicaFTPResponseBody Body;
    }
}
