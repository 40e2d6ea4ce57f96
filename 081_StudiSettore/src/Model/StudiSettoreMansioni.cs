/*
 * One report row per duty, level and sex, with headcount, worked and paid days and OreCig; the
 * view model sorts rows by these three keys in that order.
 */
using Libreria;
using System.Security.Policy;

namespace StudiSettore.Model
{
	public class StudiSettoreMansioni
	{

		#region proprietà
		public string Descrizione { get; set; }
		public int? IdLivello { get; set; }
		public string Livello { get; set; }
		public string Sesso { get; set; }
		public int? Dipendenti { get; set; }
		public decimal? GiorniLavorati { get; set; }
		public decimal? GiorniRetribuiti { get; set; }
		public decimal? OreCig { get; set; }
		#endregion
	}



}
