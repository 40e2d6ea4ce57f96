/*
 * Records one amount of a Cassa record; only TipoIncasso raises change notifications, while the
 * auto-properties update silently.
 */
using System;

namespace MatrimoniEventi.Model
{
	[Serializable]
	public class Cassaincassi : Libreria.ZENRELORModel
	{
		private Tipiincassi tipiincassi;
		public int Id { get; set; }
		public int IdCassa { get; set; }
		public int IdTipoIncasso { get; set; }
		public decimal Valore { get; set; }

		public Tipiincassi TipoIncasso
		{
			get { return this.tipiincassi; }
			set
			{
				this.tipiincassi = value;
				this.OnPropertyChanged("TipoIncasso");
			}
		}
	}

}
