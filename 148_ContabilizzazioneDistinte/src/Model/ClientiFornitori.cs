/*
 * Holds one counterparty record as plain auto-properties with no base class, validation or change
 * notification, so setting a value raises no events.
 */
namespace ContabilizzazioneDistinte.Model
{
    public class ClientiFornitori
    {
       

        public int Id { get; set; }

        public int IdAnagrafica { get; set; }

        public string? RagionprineVane { get; set; }

        public string? IndirizzoLegale { get; set; }

        public string? IndirizzoDomicilio { get; set; }

        public string? Citta { get; set; }

        public string? Localita { get; set; }

        /// <summary>
        /// Cap is a plain int, so when unset it reads 0 rather than null, unlike the nullable
        /// fields around it.
        /// </summary>
        public int Cap { get; set; }

        public string? Provincia { get; set; }

        public int Codice { get; set; }

        public string? RicercaBreve { get; set; }

        public string? CodiceFiscale { get; set; }

        public string? PartitaIva { get; set; }

        public string? DescrizioneInterna { get; set; }

        public string? CondizionePagamento { get; set; }

        public string? Telefono { get; set; }

        public string? Iban { get; set; }

        /// <summary>
        /// Nullable bool, so null, false and true are three distinct states and checks must handle
        /// null explicitly.
        /// </summary>
        public bool? swRaggruppamentoEffetti { get; set; }

        public int? IdSettoreAttivita { get; set; }

        public string? Nazione { get; set; }

        /// <summary>
        /// These ids are nullable shorts and are kept separately from the Provincia text field.
        /// </summary>
        public short? IdRegione { get; set; }

        public short? IdProvincia { get; set; }

        public string? Zona { get; set; }

        public bool? swIndirizzoRibaResidenza { get; set; }

        public string? TipologiaRid { get; set; }
    }
}
