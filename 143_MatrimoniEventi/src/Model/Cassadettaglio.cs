/*
 * A plain serializable data holder for one detail line of a Cassa record, with no change
 * notification, unlike the models that call OnPropertyChanged; its nullable ids and amounts may be
 * left unset.
 */
using System;
using System.CodeDom;

namespace MatrimoniEventi.Model
{
	[Serializable]
	public class Cassadettaglio
	{
		public int Id { get; set; }
		public int IdCassa { get; set; }
		public string Tipo { get; set; }
		public string Descrizione { get; set; }
		public int? IdServizi { get; set; }
		public int? IdReparto { get; set; }
		public int? IdCassaAcconti { get; set; }
		public decimal? Quantita { get; set; }
		public decimal? ValoreUnitario { get; set; }
		public decimal? Valore { get; set; }
		public string CodiceIva { get; set; }
		public short? NumeroOspiti { get; set; }
		public int? IdCassaDifferita { get; set; }
		public decimal? ImportoOmaggio { get; set; }
		public int CodiceHashDettaglio { get; set; }
		public decimal? ImportoAcconto { get; set; }
		/// <summary>
		/// A read-only alias of Descrizione with no setter, so it always shows the current
		/// Descrizione.
		/// </summary>
		public string DescrizioneVisuale { get { return Descrizione; } }
	}

}
