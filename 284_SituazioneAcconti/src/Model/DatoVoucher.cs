/*
 * Plain data row for the voucher report: a voucher code, the origin and use it is tied to with
 * their numbers and descriptions, its amount, its document, and start and end dates.
 */
using System;

namespace SituazioneAcconti.Model
{
    public class DatoVoucher
    {
        public string Voucher { get; set; }
        public int ProgressivoOrigine { get; set; }
        public string DescrizioneOrigine { get; set; }
        public decimal Importo { get; set; }
        public string Documento { get; set; }
        public int ProgressivoUtilizzo { get; set; }
        public string DescrizioneUtilizzo { get; set; }

        public DateTime? DataInizio { get; set; }
        public DateTime? DataFine { get; set; }
    }
}
