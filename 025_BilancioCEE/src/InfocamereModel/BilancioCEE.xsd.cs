namespace InfocamereModel {
    using System.Xml.Serialization;

    #pragma warning disable 1591
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.81.0")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://tebe.infocamere.it/2009/teberesponse")]
    [System.Xml.Serialization.XmlRootAttribute(Namespace="http://tebe.infocamere.it/2009/teberesponse", IsNullable=false)]
    public enum returnCode {
        
        /// <remarks/>
        OK,
        
        /// <remarks/>
        KO,
        
        /// <remarks/>
        NA,
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.81.0")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://tebe.infocamere.it/2009/teberesponse")]
    [System.Xml.Serialization.XmlRootAttribute(Namespace="http://tebe.infocamere.it/2009/teberesponse", IsNullable=false)]
    public enum xbrlContent {
        
        /// <remarks/>
        NI,
        
        /// <remarks/>
        PC,
        
        /// <remarks/>
        BI,
        
        /// <remarks/>
        NA,
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.81.0")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://tebe.infocamere.it/2009/teberesponse")]
    [System.Xml.Serialization.XmlRootAttribute(Namespace="http://tebe.infocamere.it/2009/teberesponse", IsNullable=false)]
    public enum outputContent {
        
        /// <remarks/>
        NI,
        
        /// <remarks/>
        PC,
        
        /// <remarks/>
        BI,
        
        /// <remarks/>
        NA,
    }
    
}

#pragma warning restore 1591
