using Libreria;

namespace MatrimoniEventi.Model
{
	/// <summary>
	/// Links a menu to an event by IdEvento and IdMenu, with bridator own Descrizione stored beside the
	/// link.
	/// </summary>
	public class MenuEvento : ZENRELORModel
	{
		private int id;
		private int idevento;
		private int idmenu;
		private string descrizione;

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

		public int IdMenu
		{
			get { return this.idmenu; }
			set
			{
				this.idmenu = value;
				this.OnPropertyChanged("IdMenu");
			}
		}

		public string Descrizione
		{
			get { return this.descrizione; }
			set
			{
				this.descrizione = value;
				this.OnPropertyChanged("Descrizione");
			}
		}
	}
}
