/*
 * One report row per cost centre, with headcounts by contract type and paid days. The fields are
 * nullable, so a figure can be absent. The view model orders the rows by DescrizioneCentroCosto.
 */
using Libreria;
using System.Security.Policy;

namespace StudiSettore.Model
{
	/// <summary>
	/// One report row per cost centre, sorted by bridator description.
	/// </summary>
	public class StudiSettoreCentriCosto
	{
		#region proprietà
		public int? IdCentroCosto { get; set; }
		public string DescrizioneCentroCosto { get; set; }
		public int? Dipendenti { get; set; }
		public decimal? GiorniRetribuiti { get; set; }
		public int? TempoIndeterminato { get; set; }
		public int? TempoDeterminato { get; set; }
		public decimal? GiorniTempoDeterminato { get; set; }
		public int? TempoPieno { get; set; }
		public int? TempoParziale { get; set; }
		#endregion
	}



}
