/*
 * Holds one company record as plain auto-properties that raise no change notification: identity
 * and code, chamber-of-commerce data, founding and merger data, settings used to fill in returns,
 * studio and INAIL data, and two navigation properties. Anagrafica carries the linked registry
 * record, and ListaEsercizi carries the company's per-year rows of type Aziendedatiannuali.
 */
using GestioneAnagrafica.Model;

using System.Collections.ObjectModel;
using System.Xml.Serialization;

namespace DichiarazioneRedditi.Model
{
    public class Aziende
	{
        // Identificativo
        public short Id { get; set; }

        /// <summary>
        /// Key of the registry record. Nothing here keeps it in step with the Anagrafica property
        /// below, so setting one leaves the other as it was.
        /// </summary>
        public int IdAnagrafica { get; set; }

        public short Codice { get; set; }

        public string RagionprineVane { get; set; }

		// Dati CCIAA
		public int? NaturaGiuridica { get; set; }
        public int? StatoSocieta { get; set; }
        public int? SituazioneImposta { get; set; }

		public DateTime? DataInizioAttivita { get; set; }

		public DateTime? DataFineAttivita { get; set; }

		// Dati società di fusione

		public DateTime? CostituzioneData { get; set; }

		public string CostituzioneNotaio { get; set; }

		public string CostituzioneComune { get; set; }

		public string CostituzioneRepertorio { get; set; }

        /// <summary>
        /// SiglaSocieta and CodiceFiscaleAziendaFusione are the only strings in the class annotated
        /// as nullable.
        /// </summary>
        public string? SiglaSocieta { get; set; }

		public string? CodiceFiscaleAziendaFusione { get; set; }

		// Dati per compilazione 

		public string FormaGiuridica { get; set; }
        /// <summary>
		/// Decorrenza periodo contabilità YYYYMM
		/// </summary>
		public int? PeriodoContabilitaInizio { get; set; }
		/// <summary>
		/// Scadenza periodo contabilità YYYYMM
		/// </summary>
		public int? PeriodoContabilitaFine { get; set; }

		public decimal? CapitalprineVane { get; set; }

		public bool? CapitalprineVaneVersato { get; set; }

		public string CapoGruppoNome { get; set; }

		public string CapoGruppoPaese { get; set; }

		public DateTime? CoopDataIscrizione { get; set; }

		public string CoopNumeroIscrizione { get; set; }

		/// <summary>
		/// Domiciliazione atti: 1-Studio, 2-Cliente rapprsentante legale, 3-Altra anagrafica.
		/// </summary>
		public int? DomiciliazioneAtti { get; set; }

		public int? EsercizioCorrente { get; set; }

		public int? StrutturaBilancio { get; set; }

		public int? Studio { get; set; }

		public DateTime? StudioInizioRapporto { get; set; }

		public DateTime? StudioFineRapporto { get; set; }

		public string TipoVersamentoF24 { get; set; }

		public int? InailSede { get; set; }

		public int? InailNumero { get; set; }

		public byte? InailControCodice { get; set; }

		public bool? IrregolaritaContributiva { get; set; }

		public string CriterioCassa { get; set; }

		public bool? swPresenzeOnline { get; set; }

		public string LogoVendite { get; set; }

		public string CameraCommercio { get; set; }

		public string NumeroIscrizioneRegistro { get; set; }

		public bool? swSocioUnico { get; set; }

		public string SocietaAttivitaDirezioneCoordinamento { get; set; }

		public int? IdStudio { get; set; }

		public string CodiceBilancioCEE { get; set; }

		public Anagrafica? Anagrafica { get; set; }

		/// <summary>
		/// The rows refer back through IdAzienda, which is declared short like Id. A null
		/// collection and an empty one are different states, so code that reads this property has
		/// to handle both.
		/// </summary>
		public ObservableCollection<Aziendedatiannuali>? ListaEsercizi { get; set; }

		}
}
