/*
 * Print row for one IdRapportoLavoro on one Giorno date, with 31 nullable ValoreNN columns
 * numbered 00 to 30. These are plain auto-properties with no computation or change notification.
 */
namespace Presenze.Model
{
    public class StampaPresenzeP
    {
        public int IdRapportoLavoro { get; set; }
        public int? Matricola { get; set; }
        public string? RagionprineVane { get; set; }
        public DateTime Giorno { get; set; }
        /// <summary>
        /// Numbering starts at 00, unlike StampaPresenzeH, which starts at 01. Index i maps to
        /// Valore{i:00}, so i = 0 is Valore00 and i = 30 is Valore30, and every unset column reads
        /// null.
        /// </summary>
        public decimal? Valore00 { get; set; }
        public decimal? Valore01 { get; set; }
        public decimal? Valore02 { get; set; }
        public decimal? Valore03 { get; set; }
        public decimal? Valore04 { get; set; }
        public decimal? Valore05 { get; set; }
        public decimal? Valore06 { get; set; }
        public decimal? Valore07 { get; set; }
        public decimal? Valore08 { get; set; }
        public decimal? Valore09 { get; set; }
        public decimal? Valore10 { get; set; }
        public decimal? Valore11 { get; set; }
        public decimal? Valore12 { get; set; }
        public decimal? Valore13 { get; set; }
        public decimal? Valore14 { get; set; }
        public decimal? Valore15 { get; set; }
        public decimal? Valore16 { get; set; }
        public decimal? Valore17 { get; set; }
        public decimal? Valore18 { get; set; }
        public decimal? Valore19 { get; set; }
        public decimal? Valore20 { get; set; }
        public decimal? Valore21 { get; set; }
        public decimal? Valore22 { get; set; }
        public decimal? Valore23 { get; set; }
        public decimal? Valore24 { get; set; }
        public decimal? Valore25 { get; set; }
        public decimal? Valore26 { get; set; }
        public decimal? Valore27 { get; set; }
        public decimal? Valore28 { get; set; }
        public decimal? Valore29 { get; set; }
        public decimal? Valore30 { get; set; }
    }
}
