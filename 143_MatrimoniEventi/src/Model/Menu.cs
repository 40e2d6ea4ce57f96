/*
 * A bindable model of a menu with an id and a description; both setters raise OnPropertyChanged
 * with their property names.
 */
using Libreria;

namespace MatrimoniEventi.Model
{
	public class Menu : ZENRELORModel
	{
		private int id;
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
