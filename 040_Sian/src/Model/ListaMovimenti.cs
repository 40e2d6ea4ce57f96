/*
 * Carries one flat row of the SIAN movement list, with the row's keys, the document data, the
 * customer/supplier's registry data and the SIAN fields of the item and of the operation. The
 * class holds plain get/set properties and no logic, so every value is exactly what the reader put
 * there.
 */
using System;

namespace Sian.Model
{
    /// <summary>
    /// A movement row of the SIAN register as SianProvider.LeggiMovimenti reads it: the row, its
    /// document, item, unit, goods group and customer/supplier.
    /// </summary>
    public class ListaMovimenti
    {
        public int IdMovimentoArticolo { get; set; }
        public int IdMovimento { get; set; }
        public int IdArticolo { get; set; }
        public string Um { get; set; }
        /// <summary>
        /// Both are nullable, so a row can come without a customer/supplier; ComuneLegale,
        /// PartitaIva and CodiceFiscale are plain strings that may then be null as well.
        /// </summary>
        public int? IdClifor { get; set; }
        public int? CodiceClifor { get; set; }
        /// <summary>
        /// DataDocumento is the only non-nullable date; the other dates and times below may be
        /// null.
        /// </summary>
        public DateTime DataDocumento { get; set; }
        public string NumeroDocumento { get; set; }
        public string Causale { get; set; }
        public int Rigo { get; set; }
        public string CausaleSian { get; set; }
        /// <summary>
        /// Quantita is nullable, so a consumer that sums or writes it has to treat null explicitly.
        /// </summary>
        public decimal? Quantita { get; set; }
        public int? IdDeposito { get; set; }
        public int? IdDepositoCollegato { get; set; }
        public int? sianCodice { get; set; }
        public string ComuneLegale { get; set; }
        public string PartitaIva { get; set; }
        public string CodiceFiscale { get; set; }
        public string sianCategoria { get; set; }
        public bool? sianswBiologico { get; set; }
        public int? sianCommittente { get; set; }
        public bool? sianswSfuso { get; set; }
        public int? sianStabilimentoProvenienzaDestinazione { get; set; }
        public string sianMacroArea { get; set; }
        public string sianOrigineSpecifica { get; set; }
        public int? IdArticoloSian { get; set; }
        public string sianCampo20 { get; set; }
        public decimal? sianQuantitaPerditeCali { get; set; }
        public string DescrizioneAggiuntiva { get; set; }
        /// <summary>
        /// Each of these flags comes in a pair with a matching ...Fine property, and both halves of
        /// every pair are nullable booleans.
        /// </summary>
        public bool? sianPrimaSpremituraFreddo { get; set; }
        public bool? sianPrimaSpremituraFreddoFine { get; set; }
        public bool? sianEstrattoFreddo { get; set; }
        public bool? sianEstrattoFreddoFine { get; set; }
        public bool? sianBiologico { get; set; }
        public bool? sianBiologicoFine { get; set; }
        public bool? sianInConversione { get; set; }
        public bool? sianInConversioneFine { get; set; }
        public bool? sianNonEtichettato { get; set; }
        public bool? sianNonEtichettatoFine { get; set; }
        /// <summary>
        /// The olive harvest and milling dates are stored as DateTime? and their times separately
        /// as TimeSpan?, so a date can be present without a time.
        /// </summary>
        public DateTime? sianDataRaccoltaOlive { get; set; }
        public TimeSpan? sianOraRaccoltaOlive { get; set; }
        public DateTime? sianDataMolituraOlive { get; set; }
        public TimeSpan? sianOraMolituraOlive { get; set; }
        public int? sianAnnata { get; set; }
        /// <summary>
        /// The collar range is held as two strings rather than as numbers, so any comparison
        /// between them is textual unless the caller converts them.
        /// </summary>
        public string sianCollariniDal { get; set; }
        public string sianCollariniAl { get; set; }
        public decimal? sianCapacitaConfezione { get; set; }
        public DateTime? sianDataCertificato { get; set; }
        public string sianNumeroCertificato { get; set; }
        public bool? swSianConfezionamentoDiretto { get; set; }
    }
}
