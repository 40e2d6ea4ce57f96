/*
 * One report row per qualification, level and sex, carrying code and description, headcount,
 * worked and paid days and OreCig; the view model sorts by description, then level, then sex.
 */
using Libreria;
using System.Security.Policy;

namespace StudiSettore.Model
{
	public class StudiSettoreQualifiche
	{
		#region proprietà
		public int IdQualifica { get; set; }
		public string CodiceQualifica { get; set;}
		public string DescrizioneQualifica { get; set; }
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
