/*
 * Holds a period given by two dates, DallaData and AllaData, with an Id; each setter raises
 * OnPropertyChanged with its property name so bindings refresh.
 */
using Libreria;
using System;

namespace NotaSpese.Model
{
	public class Festivita : ZENRELORModel
	{
		private int id;
		private DateTime dalladata;
		private DateTime alladata;

		public int Id
		{
			get { return id; }
			set { id = value; OnPropertyChanged("Id"); }
		}

		public DateTime DallaData
		{
			get { return dalladata; }
			set { dalladata = value; OnPropertyChanged("DallaData"); }
		}

		public DateTime AllaData
		{
			get { return alladata; }
			set { alladata = value; OnPropertyChanged("AllaData"); }
		}
	}
}
