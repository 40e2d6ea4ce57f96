using System;
using System.CodeDom.Compiler;
using System.ComponentModel;
using System.Diagnostics;
using System.Xml.Serialization;

namespace InfocamereModel
{
    [Serializable]
    [GeneratedCode("xsd", "4.6.81.0")]
    [DebuggerStepThrough]
    [DesignerCategory("code")]
    [XmlType(AnonymousType = true, Namespace = "http://tebe.infocamere.it/2009/teberesponse")]
    [XmlRoot(Namespace = "http://tebe.infocamere.it/2009/teberesponse", IsNullable = false)]
    public class tebeResponse
    {
        public richiesta richiesta { get; set; }

        public esito esito { get; set; }

        public invioXBRL invioXBRL { get; set; }

        public details details { get; set; }

        public outputTF outputTF { get; set; }

        public xbrlData xbrlData { get; set; }

        public string xbrlSchema { get; set; }

        public xbrlContent xbrlContent { get; set; }

        [XmlIgnore]
        public bool xbrlContentSpecified { get; set; }

        public outputContent outputContent { get; set; }

        [XmlIgnore]
        public bool outputContentSpecified { get; set; }
    }

    [Serializable]
    [GeneratedCode("xsd", "4.6.81.0")]
    [DebuggerStepThrough]
    [DesignerCategory("code")]
    [XmlType(AnonymousType = true, Namespace = "http://tebe.infocamere.it/2009/teberesponse")]
    [XmlRoot(Namespace = "http://tebe.infocamere.it/2009/teberesponse", IsNullable = false)]
    public class richiesta
    {
        public string xbrlInstanceName { get; set; }

        public string serviceRequired { get; set; }

        public string serviceDetails { get; set; }

        public string requestedContent { get; set; }
    }

    [Serializable]
    [GeneratedCode("xsd", "4.6.81.0")]
    [DebuggerStepThrough]
    [DesignerCategory("code")]
    [XmlType(AnonymousType = true, Namespace = "http://tebe.infocamere.it/2009/teberesponse")]
    [XmlRoot(Namespace = "http://tebe.infocamere.it/2009/teberesponse", IsNullable = false)]
    public class esito
    {
        public returnCode returnCode { get; set; }

        public string returnMessage { get; set; }

        [XmlElement(DataType = "integer")]
        public string msec { get; set; }

        public string teniVersion { get; set; }
    }

    [Serializable]
    [GeneratedCode("xsd", "4.6.81.0")]
    [DebuggerStepThrough]
    [DesignerCategory("code")]
    [XmlType(AnonymousType = true, Namespace = "http://tebe.infocamere.it/2009/teberesponse")]
    [XmlRoot(Namespace = "http://tebe.infocamere.it/2009/teberesponse", IsNullable = false)]
    public class invioXBRL
    {
        public string ixReturnCode { get; set; }

        public string ixReturnMessage { get; set; }
    }

    [Serializable]
    [GeneratedCode("xsd", "4.6.81.0")]
    [DebuggerStepThrough]
    [DesignerCategory("code")]
    [XmlType(AnonymousType = true, Namespace = "http://tebe.infocamere.it/2009/teberesponse")]
    [XmlRoot(Namespace = "http://tebe.infocamere.it/2009/teberesponse", IsNullable = false)]
    public class details
    {
        [XmlArrayItem("warning", IsNullable = false)]
        public warning[] warnings { get; set; }

        [XmlArrayItem("error", IsNullable = false)]
        public error[] errors { get; set; }
    }

    [Serializable]
    [GeneratedCode("xsd", "4.6.81.0")]
    [DebuggerStepThrough]
    [DesignerCategory("code")]
    [XmlType(AnonymousType = true, Namespace = "http://tebe.infocamere.it/2009/teberesponse")]
    [XmlRoot(Namespace = "http://tebe.infocamere.it/2009/teberesponse", IsNullable = false)]
    public class warning
    {
        public string code { get; set; }

        public string description { get; set; }

        [XmlArrayItem("element", IsNullable = false)]
        public string[] elements { get; set; }

        [XmlArrayItem("hint", IsNullable = false)]
        public string[] hints { get; set; }
    }

    [Serializable]
    [GeneratedCode("xsd", "4.6.81.0")]
    [DebuggerStepThrough]
    [DesignerCategory("code")]
    [XmlType(AnonymousType = true, Namespace = "http://tebe.infocamere.it/2009/teberesponse")]
    [XmlRoot(Namespace = "http://tebe.infocamere.it/2009/teberesponse", IsNullable = false)]
    public class error
    {
        public string code { get; set; }

        public string description { get; set; }

        [XmlArrayItem("element", IsNullable = false)]
        public string[] elements { get; set; }

        [XmlArrayItem("hint", IsNullable = false)]
        public string[] hints { get; set; }
    }

    [Serializable]
    [GeneratedCode("xsd", "4.6.81.0")]
    [DebuggerStepThrough]
    [DesignerCategory("code")]
    [XmlType(AnonymousType = true, Namespace = "http://tebe.infocamere.it/2009/teberesponse")]
    [XmlRoot(Namespace = "http://tebe.infocamere.it/2009/teberesponse", IsNullable = false)]
    public class outputTF
    {
        public string completePath { get; set; }
    }

    [Serializable]
    [GeneratedCode("xsd", "4.6.81.0")]
    [DebuggerStepThrough]
    [DesignerCategory("code")]
    [XmlType(AnonymousType = true, Namespace = "http://tebe.infocamere.it/2009/teberesponse")]
    [XmlRoot(Namespace = "http://tebe.infocamere.it/2009/teberesponse", IsNullable = false)]
    public class xbrlData
    {
        public string xbrlCodFisc { get; set; }

        public string xbrlDenom { get; set; }
    }

    [Serializable]
    [GeneratedCode("xsd", "4.6.81.0")]
    [DebuggerStepThrough]
    [DesignerCategory("code")]
    [XmlType(AnonymousType = true, Namespace = "http://tebe.infocamere.it/2009/teberesponse")]
    [XmlRoot(Namespace = "http://tebe.infocamere.it/2009/teberesponse", IsNullable = false)]
    public class warnings
    {
        [XmlElement("warning")]
        public warning[] warning { get; set; }
    }

    [Serializable]
    [GeneratedCode("xsd", "4.6.81.0")]
    [DebuggerStepThrough]
    [DesignerCategory("code")]
    [XmlType(AnonymousType = true, Namespace = "http://tebe.infocamere.it/2009/teberesponse")]
    [XmlRoot(Namespace = "http://tebe.infocamere.it/2009/teberesponse", IsNullable = false)]
    public class errors
    {
        [XmlElement("error")]
        public error[] error { get; set; }
    }

    [Serializable]
    [GeneratedCode("xsd", "4.6.81.0")]
    [DebuggerStepThrough]
    [DesignerCategory("code")]
    [XmlType(AnonymousType = true, Namespace = "http://tebe.infocamere.it/2009/teberesponse")]
    [XmlRoot(Namespace = "http://tebe.infocamere.it/2009/teberesponse", IsNullable = false)]
    public class elements
    {
        [XmlElement("element")]
        public string[] element { get; set; }
    }

    [Serializable]
    [GeneratedCode("xsd", "4.6.81.0")]
    [DebuggerStepThrough]
    [DesignerCategory("code")]
    [XmlType(AnonymousType = true, Namespace = "http://tebe.infocamere.it/2009/teberesponse")]
    [XmlRoot(Namespace = "http://tebe.infocamere.it/2009/teberesponse", IsNullable = false)]
    public class hints
    {
        [XmlElement("hint")]
        public string[] hint { get; set; }
    }
}
