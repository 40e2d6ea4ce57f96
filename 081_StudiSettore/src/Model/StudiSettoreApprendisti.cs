/*
 * One apprentice row for the reduced-cost report, holding hiring data, month counts, nullable cost
 * amounts and the monthly payslip rows behind them; the view model sorts these rows by
 * ProgressivoAssunzione.
 */
using Libreria;
using System;
using System.Collections.ObjectModel;

namespace StudiSettore.Model
{
	public class StudiSettoreApprendisti
	{
		#region proprietà
		public int Sede { get; set; }
		public int IdRapportoLavoro { get; set; }
		public int ProgressivoAssunzione { get; set; }
		public string CodiceFiscale { get; set; }
		public string RagionprineVane { get; set; }
		public DateTime DataAssunzione { get; set; }
		public DateTime? DataFineApprendistato {  get; set; }
		public int MesiPrecedenti { get; set; }
		public int MesiTotali { get; set; }
		public decimal? Retribuzioni { get; set; }
		public decimal? Contributi { get; set; }
		public decimal? Tfr {get; set; }
		public decimal? CostoDipendente { get; set; }
		public decimal? CostoRidotto { get; set; }
		public decimal? Rivalutazione { get; set; }
		public ObservableCollection<StudiSettoreMese> ListaCedolini { get; set; }
		#endregion

		public StudiSettoreApprendisti()
        {
			// Starts empty rather than null, so callers can add monthly rows straight away.
			ListaCedolini = new ObservableCollection<StudiSettoreMese>();
		}
	}

}
