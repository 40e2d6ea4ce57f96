/*
 * Holds one record of an Id and two strings, with setters that store the value and then call
 * OnPropertyChanged with the property's name.
 */
using Libreria;

namespace DatiModulo.Model
{
	/// <summary>
	/// Classe modello che rappresenta TRADUZIONI
	/// </summary>
	public class Traduzioni : ZENRELORModel
	{
		private int id;
		/// <summary>
		/// Both strings start as null and accept any length.
		/// </summary>
		private string intestazione;
		private string descrizione;

		#region Proprietà
		public int Id
		{
			get { return id; }
			set {
				id = value;
				OnPropertyChanged("Id");
			}
		}

		public string Intestazione
		{
			get { return intestazione; }
			set {
				intestazione = value;
				OnPropertyChanged("Intestazione");
			}
		}

		public string Descrizione
		{
			get { return descrizione; }
			set {
				descrizione = value;
				OnPropertyChanged("Descrizione");
			}
		}


		#endregion

	}

}
