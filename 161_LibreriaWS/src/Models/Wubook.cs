/*
 * Declares proxy interfaces for XML-RPC calls to one Wubook endpoint, plus a small name/value
 * struct. Each interface carries the same URL attribute, so moving the endpoint means editing
 * every one. Every method returns a plain object, which callers must cast to the struct or array
 * they expect. All calls but acquire_token take a token string first, and release_token takes
 * nothing else.
 */
using CookComputing.XmlRpc;

namespace LibreriaWS.Models {
    // ---------- struct member ----------
    public struct member                 // semplice DTO per XML-RPC
    {
        /// <summary>
        /// These stay public fields because XML-RPC.NET maps struct members by name, so renaming
        /// them changes what goes on the wire.
        /// </summary>
        public string name;
        public int    value;
    }

    // ---------- Interfacce XML-RPC ----------
    [XmlRpcUrl("https://wired.wubook.net/xrws/")]
    public interface IAcquireToken : IXmlRpcProxy
    {
        [XmlRpcMethod]
        object acquire_token(string user, string password, string pkey);
    }

    [XmlRpcUrl("https://wired.wubook.net/xrws/")]
    public interface IFetchBooking : IXmlRpcProxy
    {
        [XmlRpcMethod]
        object fetch_booking(string token, string lcode,
                             string rcode, int ancillary);
    }

    [XmlRpcUrl("https://wired.wubook.net/xrws/")]
    public interface IFetchBookings : IXmlRpcProxy
    {
        /// <summary>
        /// Date bounds go as plain strings, and no format is checked here.
        /// </summary>
        [XmlRpcMethod]
        object fetch_bookings(string token, string lcode,
                              string dfrom, string dto, int ancillary);
    }

    [XmlRpcUrl("https://wired.wubook.net/xrws/")]
    public interface IFetchNewBookings : IXmlRpcProxy
    {
        [XmlRpcMethod]
        object fetch_new_bookings(string token, string lcode,
                                  int ancillary, int mark);
    }

    [XmlRpcUrl("https://wired.wubook.net/xrws/")]
    public interface IFetchRooms : IXmlRpcProxy
    {
        [XmlRpcMethod]
        object fetch_rooms(string token, string lcode, int value);
    }

    [XmlRpcUrl("https://wired.wubook.net/xrws/")]
    public interface IGetAvail : IXmlRpcProxy
    {
        /// <summary>
        /// The remote method name comes from this C# method name, not from the interface name
        /// IGetAvail.
        /// </summary>
        [XmlRpcMethod]
        object fetch_rooms_values(string token, string lcode,
                                  string dfrom, string dto);
    }

    [XmlRpcUrl("https://wired.wubook.net/xrws/")]
    public interface IReleaseToken : IXmlRpcProxy
    {
        [XmlRpcMethod]
        object release_token(string token);
    }

    [XmlRpcUrl("https://wired.wubook.net/xrws/")]
    public interface IUpdateAvail : IXmlRpcProxy
    {
        /// <summary>
        /// Each room goes as an XmlRpcStruct, so bridator keys are sent exactly as the caller writes
        /// them.
        /// </summary>
        [XmlRpcMethod]
        object update_avail(string token,
                            string lcode,
                            string data,
                            XmlRpcStruct[] rooms);
    }
}
