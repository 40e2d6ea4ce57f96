/*
 * Pairs a Codice, marked LunghezzaMax(4) and ToUpper(true), with a Descrizione; the view model
 * loads a collection of these from the provider as CodiciF24.
 */
using Libreria;

namespace RitenuteAltriEnti.Model
{
	public class Tabf24 : ZENRELORModel
	{
		#region Campi
		private string codice;
		private string descrizione;
		#endregion

		[LunghezzaMax(4)]
		[ToUpper(true)]
		public string Codice
		{
			get { return codice; }
			set
			{
				codice = value;
				OnPropertyChanged("Codice");
			}
		}

		public string Descrizione
		{
			get { return descrizione; }
			set
			{
				descrizione = value;
				OnPropertyChanged("Descrizione");
			}
		}
	}
}
