/*
 * Plain data for one F24 code as listed and edited. Tipo holds the type Id, DescrizioneTipo is
 * filled by the provider from the type table, and the sw flags stay null until an import or an
 * edit sets them.
 */
namespace CodiciF24.Model
{
    public class CodiciF24
    {
        public string Codice { get; set; }
        public int Tipo { get; set; }
        public string? DescrizioneTipo { get; set; }
        public string? Descrizione { get; set; }
        public string? FormatoMatricola { get; set; }
        public string? FormatoInizio { get; set; }
        public string? FormatoFine { get; set; }
        public bool? swMeseRiferimento { get; set; }
        public bool? swRateizzabile { get; set; }
        public bool? swCompensabile { get; set; }
        public bool? swCompensazioneInterna { get; set; }
        public bool? swCodiceUfficio { get; set; }
        public bool? swCodiceAtto { get; set; }
        public string? CodiceSanzione { get; set; }
        public string? CodiceInteressi { get; set; }
        public DateTime? DataSospensione { get; set; }

    }
}
