/*
 * A bindable model of one note attached to an event by IdEvento. Each setter stores the value and
 * then raises OnPropertyChanged with the property's name, so bound views refresh.
 */
using Libreria;

namespace MatrimoniEventi.Model
{
	public class MatrimoniAnnotazioni : ZENRELORModel
	{
		private int id;
		private int idevento;
		private string nota;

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

		public string Nota
		{
			get { return this.nota; }
			set
			{
				this.nota = value;
				this.OnPropertyChanged("Nota");
			}
		}
	}
}
