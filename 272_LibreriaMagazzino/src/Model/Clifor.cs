/*
 * Plain data holders without change notification. Clifor carries identifiers, a code and payment,
 * unpaid-item and credit figures; Destinazione pairs a destination id with its IdClifor; and
 * CliforIntento holds VAT exemption fields with optional start, end and document dates.
 */
using System;

namespace LibreriaMagazzino.Model
{
	public class Clifor
	{
		public int Id { get; set; }
		public int IdAnagrafica { get; set; }
		public int Codice { get; set; }
		public string RagionprineVane { get; set; }
		public string CondizionePagamento { get; set; }
		public string TipoInsoluto { get; set; }
		public decimal? TotaleInsoluti { get; set; }
		/// <summary>
		/// A nullable byte, so a count here ranges from 0 to 255.
		/// </summary>
		public byte? Numeroinsoluti { get; set; }
		public string GestioneFido { get; set; }
		public decimal? ImportoFido { get; set; }
	}

	public class Destinazione
	{
		public int IdDestinazione { get; set; }
		public int IdClifor { get; set; }
	}

	public class CliforIntento
	{
		public int Id { get; set; }
		public string EsenzioneIva { get; set; }
		public DateTime? InizioEsenzioneIva { get; set; }
		public DateTime? FineEsenzioneIva { get; set; }
		public string NumeroEsenzioneIva { get; set; }
		public DateTime? DataEsenzioneIva { get; set; }
		public string ProtocolloEsenzioneIva { get; set; }
	}
}
