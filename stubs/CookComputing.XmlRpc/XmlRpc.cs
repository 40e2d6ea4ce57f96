// Stand-in for the XML-RPC.NET library (CookComputing.XmlRpc), which NuGet does not serve here.
// It holds only what LibreriaWS/Models/Wubook.cs uses: the attributes that name the server URL and
// the remote method of a proxy interface, the proxy marker interface, and the XML-RPC struct.
using System;
using System.Collections;

namespace CookComputing.XmlRpc
{
    /// <summary>Server address of the XML-RPC proxy interface it marks.</summary>
    [AttributeUsage(AttributeTargets.Interface | AttributeTargets.Class)]
    public class XmlRpcUrlAttribute : Attribute
    {
        public XmlRpcUrlAttribute(string url)
        {
            Uri = url;
        }

        public string Uri { get; }
    }

    /// <summary>Marks a remote method; with no name the C# method name is the XML-RPC method name.</summary>
    [AttributeUsage(AttributeTargets.Method)]
    public class XmlRpcMethodAttribute : Attribute
    {
        public XmlRpcMethodAttribute()
        {
        }

        public XmlRpcMethodAttribute(string method)
        {
            Method = method;
        }

        public string Method { get; } = "";
    }

    /// <summary>Base interface of the XML-RPC proxy interfaces.</summary>
    public interface IXmlRpcProxy
    {
    }

    /// <summary>An XML-RPC struct: member name to value.</summary>
    [Serializable]
    public class XmlRpcStruct : Hashtable
    {
    }
}
