/*
 * Models sold-room figures per typology, current against previous, with a breakdown of
 * DatoVendutoDettaglio rows kept in Processes.
 */
using System.Collections.ObjectModel;

namespace Disponibilita.Model
{
	public class DatoVenduto
	{
		public int IdTipologia { get; set; }
		public string CodiceTipologia { get; set; }
		public string DescrizioneTipologia { get; set; }
		public int? Ordine { get; set; }
		public int Quantita { get; set; }
		/// <summary>
		/// A decimal, while Quantita is an int, and nothing here derives one from the other.
		/// </summary>
		public decimal Occupazione { get; set; }
		public int QuantitaPrecedente { get; set; }
		public decimal OccupazionePrecedente { get; set; }
		public ObservableCollection<DatoVendutoDettaglio> Processes { get; set; }
		/// <summary>
		/// Starts Processes as an empty collection so callers can add rows at once, but the public
		/// setter can still replace it, even with null.
		/// </summary>
		public DatoVenduto()
		{
			Processes = new ObservableCollection<DatoVendutoDettaglio>();
		}
	}
	/// <summary>
	/// One breakdown line; Livello gives bridator depth in the tree.
	/// </summary>
	public class DatoVendutoDettaglio
	{
		public int Livello { get; set; }
		public int IdCanale { get; set; }
		public int IdSoggetto { get; set; }
		public string DescrizioneSoggetto { get; set; }
		public int QuantitaCorrente { get; set; }
		public int QuantitaPrecedente { get; set; }
	}
}
