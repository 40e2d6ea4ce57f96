/*
 * A flat print row joining the per-typology fields of DatoVenduto with the fields of one
 * DatoVendutoDettaglio line, so a report can bind it without the nested Processes collection.
 */
namespace Disponibilita.Model
{
	public class StampaVenduto
	{
		public int IdTipologia { get; set; }
		public string CodiceTipologia { get; set; }
		public string DescrizioneTipologia { get; set; }
		public int? Ordine { get; set; }
		public int Quantita { get; set; }
		public decimal Occupazione { get; set; }
		public decimal OccupazionePrecedente { get; set; }
		public int Livello { get; set; }
		public int IdCanale { get; set; }
		public int IdSoggetto { get; set; }
		public string DescrizioneSoggetto { get; set; }
		public int QuantitaCorrente { get; set; }
		public int QuantitaPrecedente { get; set; }
	}
}
