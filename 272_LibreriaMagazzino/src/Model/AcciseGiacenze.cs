/*
 * Holds Registro, Gradazione, Capacita and three nullable litre amounts, and each setter stores
 * its value and then passes the property's own name to the inherited OnPropertyChanged. Because
 * the litre amounts are nullable, an amount that was never set stays distinct from zero.
 */
using System;
using Libreria;

namespace LibreriaMagazzino.Model
{
	public class AcciseGiacenze : ZENRELORModel
	{
		private String registro;

		public String Registro
		{
			get { return registro; }
			set { registro = value; OnPropertyChanged("Registro"); }
		}

		private decimal gradazione;

		public decimal Gradazione
		{
			get { return gradazione; }
			set { gradazione = value; OnPropertyChanged("Gradazione"); }
		}

		private decimal capacita;

		public decimal Capacita
		{
			get { return capacita; }
			set { capacita = value; OnPropertyChanged("Capacita"); }
		}

		private decimal? litrianidri;

		public decimal? LitriAnidri
		{
			get { return litrianidri; }
			set { litrianidri = value; OnPropertyChanged("LitriAnidri"); }
		}

		private decimal? litriidrati;

		public decimal? LitriIdrati
		{
			get { return litriidrati; }
			set { litriidrati = value; OnPropertyChanged("LitriIdrati"); }
		}

		private decimal? litriidratilavorazione;

		public decimal? LitriIdratiLavorazione
		{
			get { return litriidratilavorazione; }
			set { litriidratilavorazione = value; OnPropertyChanged("LitriIdratiLavorazione"); }
		}


	}

}
