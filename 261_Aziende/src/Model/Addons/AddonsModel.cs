using System;
using System.CodeDom.Compiler;
using System.Xml.Serialization;

namespace Aziende.Model.Addons
{
    [Serializable]
    [GeneratedCode("xsd", "4.8.3928.0")]
    [XmlType(AnonymousType = true)]
    public enum DestinazioneTFRProfiloLavIscrizPrevCompl
    {
        S1,
        S2,
        NO,
    }

    [Serializable]
    [GeneratedCode("xsd", "4.8.3928.0")]
    [XmlType(AnonymousType = true)]
    public enum DestinazioneTFRProfiloLavIscrizPrevObbl
    {
        A93,
        P93,
    }
}
