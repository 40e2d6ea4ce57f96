/*
 * Carries an article's opening stock quantity and value for one fiscal year.
 */
namespace Cmp.Model
{
	public class Giacenze
	{
		public decimal? InizialeQuantita { get; set; }
		public decimal? InizialeValore { get; set; }
	}
}
