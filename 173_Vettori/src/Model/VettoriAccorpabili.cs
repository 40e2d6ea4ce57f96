using Libreria;

namespace Vettori.Model
{
	public class VettoriAccorpabili : Vettori
	{
		private bool selezionato;

		public bool Selezionato  //non è proprietà di db ma lo uso per selezione elementi
		{
			get
			{
				return selezionato;
			}

			set
			{
				selezionato = value;
				// Raised so the checkbox in the merge window follows programmatic changes such as
				// cancel.
				base.OnPropertyChanged("Selezionato");
			}
		}

		public VettoriAccorpabili(Vettori elemento)
		{
			// Copies the carrier's properties so the merge list is independent of the list rows.
			GestioneDB.CopiaProprieta(elemento, this);
			Selezionato = false;
		}
	}
}
