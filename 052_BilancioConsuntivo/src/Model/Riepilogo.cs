/*
 * One unit's row in a summary report, with shares for six tables, personal expenses and derived
 * totals. It is a plain class without change notification.
 */
using Libreria;

namespace BilancioConsuntivo.Model
{
	public class Riepilogo
	{
		public string Scala { get; set; }
		public string Interno { get; set; }
		public string Condomino { get; set; }
		public decimal? QuotaTabella1 { get; set; }
		public decimal? QuotaTabella2 { get; set; }
        public decimal? QuotaTabella3 { get; set; }
        public decimal? QuotaTabella4 { get; set; }
        public decimal? QuotaTabella5 { get; set; }
        public decimal? QuotaTabella6 { get; set; }
        public decimal? SpesePersonali { get; set; }
        /// <summary>
        /// Folds the six table shares and SpesePersonali through AggiungiValore in a fixed order
        /// and recomputes on every read. Saldo then subtracts BolletteEmesse from this result.
        /// </summary>
        public decimal? Totale
		{
			get
			{
				decimal? tmp = QuotaTabella1.AggiungiValore(QuotaTabella2);
				tmp = tmp.AggiungiValore(QuotaTabella3);
				tmp = tmp.AggiungiValore(QuotaTabella4);
				tmp = tmp.AggiungiValore(QuotaTabella5);
                tmp = tmp.AggiungiValore(QuotaTabella6);
                tmp = tmp.AggiungiValore(SpesePersonali);
                return tmp;
			}
		}
        public decimal? BolletteEmesse { get; set; }
        public decimal? Saldo
        {
            get
            {
                decimal? tmp = Totale.SottraiValore(BolletteEmesse);
                return tmp;
            }
        }

    }
}
