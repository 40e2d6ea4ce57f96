/*
 * Carries the figures of one TFR statement: names, dates, month counts, accruals, revaluation,
 * taxable amounts, tax, advances and the net result. It uses auto-properties, so although it
 * derives from ZENRELORModel, no setter here calls OnPropertyChanged.
 */
using System;
using Libreria;

namespace CalcoloCedolini.Model
{
    public class Prospettitfr : ZENRELORModel
    {
        public string RagionprineVaneAzienda { get; set; }

        public string RagionprineVaneDipendente { get; set; }

        public DateTime DataAssunzione { get; set; }

        /// <summary>
        /// DataLicenziamento may be null, while DataAssunzione reads DateTime.MinValue until set.
        /// </summary>
        public DateTime? DataLicenziamento { get; set; }

        public int? MesiTotali { get; set; }

        /// <summary>
        /// Months and amounts are split between the 2000 and 2001 periods, and each has bridator own
        /// part-time month count.
        /// </summary>
        public int? Mesi2000Totali { get; set; }

        public int? Mesi2000TempoParziale { get; set; }

        public int? Mesi2001Totali { get; set; }

        public int? Mesi2001TempoParziale { get; set; }

        public decimal? RedditoRiferimento { get; set; }

        public decimal? AliquotaTFR { get; set; }

        public decimal? Accantonamento2000 { get; set; }

        public decimal? Accantonamento2001 { get; set; }

        /// <summary>
        /// Totals are stored as given: nothing here adds Accantonamento2000 and Accantonamento2001
        /// into AccantonamentoTotale, and the same holds for the Fondi and Imponibile totals.
        /// </summary>
        public decimal? AccantonamentoTotale { get; set; }

        public decimal? AccantonamentoCorrente { get; set; }

        public decimal? RivalutazioneTotaleNetta { get; set; }

        public decimal? RivalutazioneNetta { get; set; }

        public decimal? AccantonamentoFondi2000 { get; set; }

        public decimal? AccantonamentoFondi2001 { get; set; }

        public decimal? AccantonamentoFondiTotale { get; set; }

        public decimal? Abbattimento { get; set; }

        public decimal? Imponibile2000 { get; set; }

        public decimal? Imponibile2001 { get; set; }

        public decimal? ImponibileTotale { get; set; }

        public decimal? DetrazioniStagionali { get; set; }

        public decimal? Detrazioni { get; set; }

        public decimal? ImpostaDovuta { get; set; }

        public decimal? ImpostaTrattenuta { get; set; }

        public decimal? ImpostaCorrente { get; set; }

        public decimal? AnticipiAnnoPrecedente { get; set; }

        public decimal? AnticipiAnnoCorrente { get; set; }

        public decimal? TfrNetto { get; set; }

        public decimal? TotaleAnticipiPrecedente { get; set; }

        public decimal? Anticipazione { get; set; }
    }
}
