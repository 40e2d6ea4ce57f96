/*
 * Holds one shift record for a technician, identified by Idtecnico together with Sigla and Nome
 * for display. It keeps two groups of time fields: DallaData and AllaData, plus DataInizio and
 * DataFine each paired with a TimeSpan time of day in OraInizio and OraFine. Every setter raises
 * OnPropertyChanged with its property name, so bound views refresh on each change.
 */
using Libreria;
using System;

namespace NotaSpese.Model
{
	/// <summary>
	/// Carries a technician's support shift with bridator start and end, each split into a date and a
	/// time of day.
	/// </summary>
	public class TurniAssistenza : ZENRELORModel
	{
		private int id;
		private DateTime dalladata;
		private DateTime alladata;

		private int idtecnico;
		private string sigla;
		private string nome;
		private DateTime datainizio;
		private TimeSpan orainizio;
		private DateTime datafine;
		private TimeSpan orafine;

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

		/// <summary>
		/// The property is spelled Idtecnico with a lower-case t, and the notification uses that
		/// same string, so bindings must match this spelling.
		/// </summary>
		public int Idtecnico
		{
			get { return idtecnico; }
			set { idtecnico = value; OnPropertyChanged("Idtecnico"); }
		}

		public string Sigla
		{
			get { return sigla; }
			set { sigla = value; OnPropertyChanged("Sigla"); }
		}

		public string Nome
		{
			get { return nome; }
            set { nome = value; OnPropertyChanged("Nome"); }
        }

		public DateTime DataInizio
		{
			get { return datainizio; }
			set { datainizio = value; OnPropertyChanged("DataInizio"); }
		}

		public TimeSpan OraInizio
		{
			get { return orainizio; }
			set { orainizio = value; OnPropertyChanged("OraInizio"); }
		}

		public DateTime DataFine
		{
			get { return datafine; }
			set { datafine = value; OnPropertyChanged("DataFine"); }
		}

		public TimeSpan OraFine
		{
			get { return orafine; }
			set { orafine = value; OnPropertyChanged("OraFine"); }
		}
	}
}
