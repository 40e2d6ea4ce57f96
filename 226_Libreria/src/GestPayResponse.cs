using System;
namespace Libreria
{
    //Informazioni operazione gestpay
    public class InfoTransation
    {
        public string alias { get; set; }
        /// <summary>
        /// Amount is a decimal here, unlike the string amounts in the requests.
        /// </summary>
        public decimal importo { get; set; }
        public string codTrans { get; set; }
        /// <summary>
        /// swpagato holds the paid or not paid outcome, separately from the text message.
        /// </summary>
        public bool swpagato { get; set; }
        public string messaggio { get; set; }
        public string tipoOperazione { get; set; }
        public DateTime? dataOperazione { get; set; }
    }

    //L'oggetto di eservice in caso di errori, in caso di esito è null
    public class Transaction
    {
        //l'alias è il merchant id 
        public string alias { get; set; }

        public decimal importo { get; set; }
        public string divisa { get; set; }
        public string codTrans { get; set; }
        public string brand { get; set; }
        public string mac { get; set; }
        /// <summary>
        /// Since esito does not show failure, codiceesito is the field that carries the outcome.
        /// </summary>
        public int codiceesito { get; set; }
        public string codaut { get; set; }
        public string pan { get; set; }
        /// <summary>
        /// Nullable because the card expiry may be missing from the reply.
        /// </summary>
        public int? scadenza_pan { get; set; }

        public string nazionalita { get; set; }
        public string languageId { get; set; }
        public string tipoTransazione { get; set; }
        public string messaggio { get; set; }
        public string regione { get; set; }
        public string descrizione { get; set; }

        //esito è sempre OK anche in caso di errori
        public string esito { get; set; }
        /// <summary>
        /// swsincro is a plain bool, so when it is absent it reads as false.
        /// </summary>
        public bool swsincro { get; set; }
        public string num_contratto { get; set; }

    }
}
