/*
 * Per-date active and expired counts for one contract, by id and name.
 */
using System;

namespace Disponibilita.Model
{
	public class DatoSerie
	{
		public DateTime Data { get; set; }
		public int IdContratto { get; set; }
		public string Contratto { get; set; }
		public int Attive { get; set; }
		public int Scadute { get; set; }
	}
}
