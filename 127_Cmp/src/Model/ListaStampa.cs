/*
 * One printout row: a load fills the Carico fields, an unload the Scarico fields, and every row
 * carries the stock left after it.
 */
namespace Cmp.Model
{
	using System;

	public class ListaStampa
	{
		public DateTime DataDocumento { get; set; }
		public string DescrizioneDocumento { get; set; }
		public decimal? CaricoQuantita { get; set; }
		public decimal? CaricoPrezzo { get; set; }
		public decimal? CaricoTotale { get; set; }
		public decimal? ScaricoQuantita { get; set; }
		public decimal? ScaricoPrezzo { get; set; }
		public decimal? ScaricoTotale { get; set; }
		public decimal? EsistenzaQuantita { get; set; }
		/// <summary>
		/// Filled with the running total value of the stock, while EsistenzaCmp holds the average
		/// cost.
		/// </summary>
		public decimal? EsistenzaPrezzo { get; set; }
		public decimal? EsistenzaCmp { get; set; }		
	}
}
