/*
 * Holds one record of an Id, an IdAssistenza, a DataIntervento date and a Descrizione, and each
 * setter reports its change through the base class's OnPropertyChanged.
 */
using Libreria;
using System;

namespace RichiestaInterventi.Model
{
	public class Interventi : ZENRELORModel
	{
		int id;
		int idassistenza;
		DateTime dataintervento;
		string descrizione;
		/// <summary>
		/// The setters don't compare values, so assigning the same value still raises
		/// OnPropertyChanged.
		/// </summary>
		public int Id { get => id; set { id = value; OnPropertyChanged(nameof(Id)); } }
		public int IdAssistenza { get => idassistenza; set { idassistenza = value; OnPropertyChanged(nameof(IdAssistenza)); } }
		public DateTime DataIntervento { get => dataintervento; set { dataintervento = value; OnPropertyChanged(nameof(DataIntervento)); } }
		/// <summary>
		/// LunghezzaMax(500) is the only attribute on these properties, and the setter itself
		/// stores any string, including null, unchecked.
		/// </summary>
		[LunghezzaMax(500)]public string Descrizione { get => descrizione; set { descrizione = value; OnPropertyChanged(nameof(Descrizione)); } }
	}
}
