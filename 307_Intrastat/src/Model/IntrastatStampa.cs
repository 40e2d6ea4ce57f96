/*
 * Flat row extending ZENRELORModel in which every property is nullable. Compared with Intrastat it
 * uses plain auto-properties, with no change notification, no validation and no digit or length
 * attributes. It adds Chiave and Rigo and has no Id, IdAttivita, Esercizio, Mese, Progressivo,
 * IdPrimaNota or UfficioDogana. Several amounts are named differently: Operazione,
 * OperazioneValuta, Massa and ImportoStatistico stand where Intrastat has AmmontareOperazione,
 * AmmontareOperazioneValuta, MassaNetta and ValoreStatistico. Code that copies values between the
 * two classes therefore cannot pair these members by name.
 */
using Libreria;

namespace Intrastat.Model
{
    public class IntrastatStampa : ZENRELORModel
    {
        public string? Chiave { get; set; }
        public string? TipoModello { get; set; }
        public string? TipoOperazione { get; set; }
        public int? Rigo { get; set; }
        public string? Stato { get; set; }
        public string? CodiceIva { get; set; }
        public decimal? Operazione { get; set; }
        public decimal? OperazioneValuta { get; set; }
        public string? NaturaTransazione { get; set; }
        public string? NaturaTransazioneB { get; set; }
        public string? NomenclaturaCombinata { get; set; }
        public decimal? Massa { get; set; }
        public decimal? US { get; set; }
        public decimal? ImportoStatistico { get; set; }
        public string? CondizioniConsegna { get; set; }
        public string? ModalitaErogazione { get; set; }
        public int? ModoTrasporto { get; set; }
        public string? PaeseProvenienza { get; set; }
        public string? PaeseDestinazione { get; set; }
        public string? ProvinciaOrigine { get; set; }
        public string? PaeseOrigine { get; set; }
        public string? ProvinciaDestinazione { get; set; }
        public int? MeseRiferimento { get; set; }
        public int? TrimestreRiferimento { get; set; }
        public int? AnnoRiferimento { get; set; }
        public string? NumeroFattura { get; set; }
        public DateTime? DataFattura { get; set; }
        public int? CodiceServizio { get; set; }
        public string? ModalitaIncasso { get; set; }
        public int? SezioneDoganale { get; set; }
        public int? ProtocolloDichiarazione { get; set; }
        public int? ProgressivoSezione { get; set; }
        public string? CodiceIvaDestinatario { get; set; }
    }
}
