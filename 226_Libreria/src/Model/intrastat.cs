/*
 * Entity Framework entity for the intrastat table, with rows tied to a required aziendeattivita
 * row and optionally to a primanota row. Each row carries required Esercizio and Mese values,
 * amounts in two forms, mass and statistical values, and a set of code strings together with
 * country and province fields for origin and destination.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella intrastat
    /// </summary>
    public class intrastat
    {
        public int Id { get; set; }
        public int IdAttivita { get; set; }
        public int? IdPrimaNota { get; set; }
        /// <summary>
        /// Amount and quantity fields are decimal?, so an unfilled value reads as null and not as
        /// zero, and sums over rows have to allow for null.
        /// </summary>
        public decimal? AmmontareOperazione { get; set; }
        public decimal? AmmontareOperazioneValuta { get; set; }
        public decimal? MassaNetta { get; set; }
        public decimal? UnitaSupplementari { get; set; }
        public decimal? ValoreStatistico { get; set; }
        /// <summary>
        /// Esercizio and Mese are required ints, while MeseRiferimento, TrimestreRiferimento and
        /// AnnoRiferimento further down are optional and kept separate from them.
        /// </summary>
        public int Esercizio { get; set; }
        public int Mese { get; set; }
        public string TipoModello { get; set; }
        public int? Progressivo { get; set; }
        public string TipoOperazione { get; set; }
        public string Stato { get; set; }
        public string CodiceIva { get; set; }
        public string NaturaTransazione { get; set; }
        public string NaturaTransazioneB { get; set; }
        public string NomenclaturaCombinata { get; set; }
        public string CondizioniConsegna { get; set; }
        public string ModalitaErogazione { get; set; }
        public int? ModoTrasporto { get; set; }
        public string PaeseProvenienza { get; set; }
        public string PaeseDestinazione { get; set; }
        public string ProvinciaOrigine { get; set; }
        public string PaeseOrigine { get; set; }
        public string ProvinciaDestinazione { get; set; }
        public int? MeseRiferimento { get; set; }
        public int? TrimestreRiferimento { get; set; }
        public int? AnnoRiferimento { get; set; }
        public string NumeroFattura { get; set; }
        /// <summary>
        /// DataFattura is a nullable DateTime, so a row may carry NumeroFattura text with no date.
        /// </summary>
        public DateTime? DataFattura { get; set; }
        public int? CodiceServizio { get; set; }
        public string ModalitaIncasso { get; set; }
        public int? SezioneDoganale { get; set; }
        public int? ProtocolloDichiarazione { get; set; }
        public int? ProgressivoSezione { get; set; }
        public string CodiceIvaDestinatario { get; set; }
        public virtual aziendeattivita aziendeattivita { get; set; }
        public virtual primanota primanota { get; set; }
    }
}
