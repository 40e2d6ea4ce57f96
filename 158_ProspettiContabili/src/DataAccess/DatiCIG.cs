/*
 * Plain data record with no behaviour: an integer id, a text qualifier and two decimal amounts.
 */
namespace ProspettiContabili.DataAccess
{
	public class DatiCIG
	{
		public int IdCentroCosto { get; set; }
		public string QualificaAssicurativa { get; set; }
		public decimal CIGAutorizzata { get; set; }
		public decimal Addizionale { get; set; }
	}
}
