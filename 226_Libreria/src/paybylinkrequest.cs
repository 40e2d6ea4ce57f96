/*
 * Defines the payload of a pay-by-link call and its answer. paybylinkrequest carries key,
 * transaction code, amount, timeout, url, timestamp, mac and a nested nexiparams.
 * paybylinkresponse returns esito, an operation id, timestamp, payMailUrl and an erroreNexi with
 * codice and messaggio.
 */
namespace Libreria
{
    public class paybylinkrequest
    {
        public string apiKey { get; set; }
        public string codiceTransazione { get; set; }
        /// <summary>
        /// Amount is held as text, so bridator format reaches the gateway as written here.
        /// </summary>
        public string importo { get; set; }
        public string timeout { get; set; }
        public string url { get; set; }
        public string timeStamp { get; set; }
        /// <summary>
        /// Only holds the value; nothing in this class computes or checks it.
        /// </summary>
        public string mac { get; set; }
        public nexiparams parametriAggiuntivi { get; set; }
    }

    public class nexiparams
    {
        public string dl_nonce { get; set; }
        public string languageId { get; set; }
        public string descrizione { get; set; }
    }

    public class paybylinkresponse
    {
        public string esito { get; set; }
        public string idOperazione { get; set; }
        public string timeStamp { get; set; }
        public string payMailUrl { get; set; }
        /// <summary>
        /// A reference that stays null unless set, so check it before reading codice or messaggio.
        /// </summary>
        public erroreNexi errore { get; set; }
    }
    public class erroreNexi
    {
        public string codice { get; set; }
        public string messaggio { get; set; }
    }
}
