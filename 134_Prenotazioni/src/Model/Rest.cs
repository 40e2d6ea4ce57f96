/*
 * CreateVoucherURW groups the fields for a voucher request, and ResponseURW holds an outcome plus
 * optional errors. Properties marked with ? may be null, and neither class raises change
 * notifications.
 */
using System;

namespace Prenotazioni.Model
{
	public class CreateVoucherURW
	{
		public string IdStruttura { get; set; }
		public string Voucher { get; set; }
		public string Cognome { get; set; }
		public string Nome { get; set; }
		public string? Email { get; set; }
		public string? IdPms { get; set; }
		public string? Password { get; set; }
		public DateTime? DataDiNascita { get; set; }
		public string? Sesso { get; set; }
		public string Pin { get; set; }
	}

	public class ResponseURW
	{
		public string Esito { get; set; }
		public string? Errori { get; set; }
	}
}
