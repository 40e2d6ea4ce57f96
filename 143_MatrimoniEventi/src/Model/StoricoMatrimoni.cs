/*
 * A bindable model of one history row for an event, holding when it was modified, by which user
 * and with what notes. Each setter stores the value and raises OnPropertyChanged with its property
 * name. Nothing here fills DataModifica or Utente automatically, so callers must set them.
 */
using Libreria;
using System;

namespace MatrimoniEventi.Model
{
	public class StoricoMatrimoni : ZENRELORModel
	{
		private int id;
		private int idevento;
		private DateTime datamodifica;
		private string utente;
		private string annotazioni;

		public int Id
		{
			get { return this.id; }
			set
			{
				this.id = value;
				this.OnPropertyChanged("Id");
			}
		}

		public int IdEvento
		{
			get { return this.idevento; }
			set
			{
				this.idevento = value;
				this.OnPropertyChanged("IdEvento");
			}
		}

		public DateTime DataModifica
		{
			get { return this.datamodifica; }
			set
			{
				this.datamodifica = value;
				this.OnPropertyChanged("DataModifica");
			}
		}

		public string Utente
		{
			get { return this.utente; }
			set
			{
				this.utente = value;
				this.OnPropertyChanged("Utente");
			}
		}

		public string Annotazioni
		{
			get { return this.annotazioni; }
			set
			{
				this.annotazioni = value;
				this.OnPropertyChanged("Annotazioni");
			}
		}
	}
}
