/*
 * A guest record shaped for JSON through Newtonsoft. Dates and the room number are plain strings,
 * so callers must format them as the receiver expects.
 */
using Newtonsoft.Json;

namespace ChiusuraGiornaliera.Model
{
    public class Qualitando
    {
        
            public string firstName { get; set; }
            public string lastName { get; set; }
            /// <summary>
            /// With NullValueHandling.Ignore, a null title is left out of the JSON. Unmarked
            /// members such as email are written as explicit nulls.
            /// </summary>
            [ JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string title { get; set; }
            public string email { get; set; }
            public string roomNumber { get; set; }
            public string gender { get; set; }
            public string birthDate { get; set; }
            public string language { get; set; }
            public string country { get; set; }
            public string checkIn { get; set; }
            public string checkOut{ get; set; }
            public string mode { get; set; }
            public string externalId { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string hotelCode { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string recordType { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string profile { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string linkWebCheckin { get; set; }
            /// <summary>
            /// For bool? the Ignore rule drops only null, and false is still written. Leaving the
            /// value unset and setting it to false therefore give different JSON.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public bool? serviceConsent { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public bool? marketingConsent { get; set; }
    }
}
