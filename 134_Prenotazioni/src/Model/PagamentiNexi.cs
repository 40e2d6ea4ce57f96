using System.Collections.Generic;

namespace Prenotazioni.Model
{
	/// <summary>
	/// Request body of the online-payment gateway's nonce call for a guaranteed booking: the
	/// merchant's key, the transaction code, the time stamp and MAC, and the booking itself.
	/// </summary>
	public class nexipren
	{
		public string apiKey { get; set; }
		public string codiceTransazione { get; set; }
		public string timeStamp { get; set; }
		public incassoGarantito incassoGarantito { get; set; }
		public string mac { get; set; }
	}

	/// <summary>
	/// The booking sent with the nonce call. Dates are dd/MM/yyyy, amounts are in cents.
	/// </summary>
	public class incassoGarantito
	{
		public string codicePrenotazione { get; set; }
		public string codiceStruttura { get; set; }
		public string nomeIntestatario { get; set; }
		public string cognomeIntestatario { get; set; }
		public string numeroOspiti { get; set; }
		public string checkIn { get; set; }
		public string checkOut { get; set; }
		public string numeroNotti { get; set; }
		public string tipoPrenotazione { get; set; }
		public string idTermCond { get; set; }
		public string giorniRimborsoTotale { get; set; }
		public string giorniRimborsoParziale { get; set; }
		public string giorniNessunRimborso { get; set; }
		public string percentualeRimoborsoParziale { get; set; }
		public string dataPrenotazione { get; set; }
		public string dataFinePrenotazione { get; set; }
		public List<string> datiOspiti { get; set; }
		public string importoNoShow { get; set; }
		public string importoPrenotazione { get; set; }
		public string dataCancellazione { get; set; }
		public string templateGarantita { get; set; }
		public string oreCancellazione { get; set; }
	}

	/// <summary>
	/// The gateway's answer to the nonce call: esito "OK" with the nonce, or "KO" with an error.
	/// </summary>
	public class nexiresp
	{
		public string esito { get; set; }
		public string xpayNonce { get; set; }
		public nexierrore errore { get; set; }
	}

	public class nexierrore
	{
		public string messaggio { get; set; }
	}
}
