/*
 * A plain serializable row pairing a CodiceIva with its Imponibile and optional Imposta for one
 * Cassa record.
 */
using System;

namespace MatrimoniEventi.Model
{
	[Serializable]
	public class Cassaiva
	{
		public int Id { get; set; }
		public int IdCassa { get; set; }
		public string CodiceIva { get; set; }
		public decimal Imponibile { get; set; }
		public decimal? Imposta { get; set; }
	}
}
