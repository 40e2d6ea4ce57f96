/*
 * One month's payslip figures in an apprentice's ListaCedolini: that month's qualification, pay,
 * refunds, contributions split by fund, TFR, total and days. The parameterless constructor sets
 * nothing, so every amount starts null.
 */
using Libreria;

namespace StudiSettore.Model
{
	public class StudiSettoreMese
	{
		#region proprietà
		public int Mese { get; set; }
		public int IdQualifica { get; set; }
		public string Qualifica { get; set; }
		public decimal? Retribuzione { get; set; }
		public decimal? Rimborsi { get; set; }
		public decimal? CtrInps { get; set; }
		public decimal? CtrEdili { get; set; }
		public decimal? CtrAltri { get; set; }
		public decimal? CtrEntiBilaterali { get; set; }
		public decimal? CtrFondi { get; set; }
		public decimal? CtrTFR { get; set; }
		public decimal? Totali { get; set; }
		public decimal? Giorni {  get; set; }
		#endregion

		public StudiSettoreMese()
		{

		}
	}

}
