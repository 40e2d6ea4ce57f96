/*
 * Describes one row of a minimums printout for an employment relationship: identifiers, name, hire
 * date, optional dismissal date and month. It also holds 17 column slots. Each slot pairs an
 * IntestazioneElementoNN heading with the ValoreElementoNN amount that has the same two-digit
 * suffix.
 */
using GestioneAnagrafica;
using Libreria;
using System;

namespace CostoLavoro.Model
{
	public class StampaMinimi
	{
		public int IdRapportoLavoro { get; set; }
		public int Progressivo { get; set; }
		public string Nominativo { get; set; }
		public DateTime DataAssunzione { get; set; }
		/// <summary>
		/// Nullable, unlike the hire date, so a row can carry no dismissal date.
		/// </summary>
		public DateTime? DataLicenziamento { get; set; }
		/// <summary>
		/// Headings 01 to 17 line up by suffix with values 01 to 17. For example, heading 05 labels
		/// ValoreElemento05.
		/// </summary>
		public string IntestazioneElemento01 { get; set; }
		public string IntestazioneElemento02 { get; set; }
		public string IntestazioneElemento03 { get; set; }
		public string IntestazioneElemento04 { get; set; }
		public string IntestazioneElemento05 { get; set; }
		public string IntestazioneElemento06 { get; set; }
		public string IntestazioneElemento07 { get; set; }
		public string IntestazioneElemento08 { get; set; }
		public string IntestazioneElemento09 { get; set; }
		public string IntestazioneElemento10 { get; set; }
		public string IntestazioneElemento11 { get; set; }
		public string IntestazioneElemento12 { get; set; }
		public string IntestazioneElemento13 { get; set; }
		public string IntestazioneElemento14 { get; set; }
		public string IntestazioneElemento15 { get; set; }
		public string IntestazioneElemento16 { get; set; }
		public string IntestazioneElemento17 { get; set; }
		/// <summary>
		/// The values are nullable, so an empty slot (null) stays distinct from an amount of 0.
		/// </summary>
		public decimal? ValoreElemento01 { get; set; }
		public decimal? ValoreElemento02 { get; set; }
		public decimal? ValoreElemento03 { get; set; }
		public decimal? ValoreElemento04 { get; set; }
		public decimal? ValoreElemento05 { get; set; }
		public decimal? ValoreElemento06 { get; set; }
		public decimal? ValoreElemento07 { get; set; }
		public decimal? ValoreElemento08 { get; set; }
		public decimal? ValoreElemento09 { get; set; }
		public decimal? ValoreElemento10 { get; set; }
		public decimal? ValoreElemento11 { get; set; }
		public decimal? ValoreElemento12 { get; set; }
		public decimal? ValoreElemento13 { get; set; }
		public decimal? ValoreElemento14 { get; set; }
		public decimal? ValoreElemento15 { get; set; }
		public decimal? ValoreElemento16 { get; set; }
		public decimal? ValoreElemento17 { get; set; }
		/// <summary>
		/// Nullable, so a row may carry no month.
		/// </summary>
		public int? Mese { get; set; }

	}
}
