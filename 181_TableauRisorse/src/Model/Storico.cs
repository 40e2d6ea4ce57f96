/*
 * Plain data holder for a resource code, Progressivo, date span and optional consumption, with no
 * notices.
 */
using System;

namespace TableauRisorse.Model
{
    public class Storico
    {
		public DateTime DataInizio { get; set; }
		public DateTime DataFine { get; set; }
		public string CodiceRisorsa { get; set; }
		public int Progressivo { get; set; }
		public decimal? Consumi { get; set; }
	}
}
