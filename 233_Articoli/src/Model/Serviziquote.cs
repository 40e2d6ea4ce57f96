/*
 * Plain record of four nullable QuotaReparto values for an IdServizio from a DataDecorrenza;
 * nothing here checks their sum.
 */
using System;
namespace Articoli.Model
{
    public class Serviziquote
    {
        public int Id { get; set; }
        public int IdServizio { get; set; }
        public DateTime DataDecorrenza { get; set; }
        public decimal? QuotaReparto01 { get; set; }
        public decimal? QuotaReparto02 { get; set; }
        public decimal? QuotaReparto03 { get; set; }
        public decimal? QuotaReparto04 { get; set; }
    }
}
