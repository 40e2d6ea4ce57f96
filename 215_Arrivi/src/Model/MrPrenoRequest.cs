/*
 * Shapes for one request/response exchange. The request carries Email, ApiKey and number. The
 * response carries a result flag, a code and a list of Message entries, each holding one person's
 * identity and document data.
 */
using System;
using System.Collections.Generic;

namespace Arrivi.Model
{
    public class MrPrenoRequest
    {
        public string Email { get; set; }
        public string ApiKey { get; set; }
        public string number { get; set; }
    }
    

    public class Message
    {
        public int id { get; set; }
        public string name { get; set; }
        public string lastname { get; set; }
        public string address { get; set; }
        public string zip_code { get; set; }
        public string city { get; set; }
        public string state { get; set; }
        public MrPrenoDate birth_date { get; set; }
        public string birth_place { get; set; }
        public string identity_document_type { get; set; }
        public string identity_document_num { get; set; }
        public MrPrenoDate identity_document_release_date { get; set; }
        public MrPrenoDate identity_document_expire_date { get; set; }
        public string identity_document_release_place { get; set; }
    }
    
    public class MrPrenoResponse
    {
        public bool result { get; set; }
        public int code { get; set; }
        /// <summary>
        /// The list can hold several people, and it is null until it is assigned.
        /// </summary>
        public List<Message> message { get; set; }
    }

    /// <summary>
    /// Each date field in a Message is this object, not a bare value. The actual date sits in date,
    /// which may be null, alongside a timezone type and a timezone name.
    /// </summary>
    public class MrPrenoDate 
    { 
        public DateTime? date { get; set; }
        public int? timezone_type { get; set; }
        public string timezone { get; set; }
    }
    
   

}
