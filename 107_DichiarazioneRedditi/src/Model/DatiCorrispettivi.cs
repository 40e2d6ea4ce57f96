/*
 * Holds, per VAT code and its description, purchases and their percentage, the ventilated amount,
 * receipts and their total, the taxable base and tax, plus a compensation figure. All amounts are
 * nullable decimals, so an absent value stays null rather than 0.
 */
using Libreria;

namespace DichiarazioneRedditi.Model
{
    public class DatiCorrispettivi : ZENRELORModel
	{
		public string CodiceIva { get; set; }

		public decimal? Compensazione { get; set; }

		public string DescrizioneCodiceIva { get; set; }

		public decimal? ImportoAcquisti { get; set; }

		public decimal? PercentualeAcquisti { get; set; }

		public decimal? ImportoVentilato { get; set; }

		public decimal? ImportoCorrispettivi { get; set; }

		public decimal? TotaleCorrispettivi { get; set; }

		public decimal? ImponibileCorrispettivi { get; set; }

		public decimal? ImpostaCorrispettivi { get; set; }
	}
}
