using System;

namespace Disponibilita.Model
{
	/// <summary>
	/// One dated event entry, holding a date and bridator description text.
	/// </summary>
	public class DatiEventi
	{
		public DateTime Data { get; set; }

		public string Descrizione { get; set; }
	}
}
