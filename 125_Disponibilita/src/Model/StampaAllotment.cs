/*
 * Flattens allotment figures into one print row per contract and typology, with a fixed column for
 * each day.
 */
namespace Disponibilita.Model
{
	public class StampaAllotment
	{
		public string Contratto { get; set; }
		public string Tipologia { get; set; }
		/// <summary>
		/// There are thirty nullable slots, Giorno01 to Giorno30, so an empty cell stays apart from
		/// a zero count. No member maps a date to a slot, so the caller decides which day each
		/// column holds.
		/// </summary>
		public int? Giorno01 { get; set; }
		public int? Giorno02 { get; set; }
		public int? Giorno03 { get; set; }
		public int? Giorno04 { get; set; }
		public int? Giorno05 { get; set; }
		public int? Giorno06 { get; set; }
		public int? Giorno07 { get; set; }
		public int? Giorno08 { get; set; }
		public int? Giorno09 { get; set; }
		public int? Giorno10 { get; set; }
		public int? Giorno11 { get; set; }
		public int? Giorno12 { get; set; }
		public int? Giorno13 { get; set; }
		public int? Giorno14 { get; set; }
		public int? Giorno15 { get; set; }
		public int? Giorno16 { get; set; }
		public int? Giorno17 { get; set; }
		public int? Giorno18 { get; set; }
		public int? Giorno19 { get; set; }
		public int? Giorno20 { get; set; }
		public int? Giorno21 { get; set; }
		public int? Giorno22 { get; set; }
		public int? Giorno23 { get; set; }
		public int? Giorno24 { get; set; }
		public int? Giorno25 { get; set; }
		public int? Giorno26 { get; set; }
		public int? Giorno27 { get; set; }
		public int? Giorno28 { get; set; }
		public int? Giorno29 { get; set; }
		public int? Giorno30 { get; set; }
	}
}
