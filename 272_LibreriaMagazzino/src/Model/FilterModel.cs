/*
 * Two auto-property classes with no logic. In FiltriArticoli the ids, year and date are nullable,
 * so each criterion can stay unset; FormazioneCodiceArticolo holds a producer id, a group id and a
 * Sigla.
 */
using System;

namespace LibreriaMagazzino.Model
{
	public class FiltriArticoli
	{
		public int? IdProduttore { get; set; }
		public int? IdGruppoMerceologico { get; set; }
		public int? IdCategoriaScontoVendite { get; set; }
		public int? IdCategoriaScontoAcquisti { get; set; }
		public int? IdFornitoreAbituale { get; set; }
		public string AreaGeografica { get; set; }
		public int? AnnoProduzione { get; set; }
		public DateTime? DataFineUtilizzo { get; set; }
		public string TipoArticolo { get; set; }
		public string TipoArticoloHotel { get; set; }
	}

	public class FormazioneCodiceArticolo
	{
		public int? IdProduttore { get; set; }
		public int? IdGruppoMerceologico { get; set; }
		public string Sigla { get; set; }
	}
}
