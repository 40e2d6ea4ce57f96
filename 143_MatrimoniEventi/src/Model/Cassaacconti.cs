/*
 * Holds one entry linked to a whole Cassa object as a bindable model: an amount, a reference text,
 * an optional component id and four decimal amounts named for usage and remainder. Each setter
 * stores the value and then raises OnPropertyChanged with the property's exact name. The setters
 * do no arithmetic, so Utilizzato, Residuo, Utilizzo and UtilizzoPrecedente stay consistent with
 * each other only if callers keep them so.
 */
using Libreria;

namespace MatrimoniEventi.Model
{
	public class Cassaacconti : ZENRELORModel
	{
		private int id;
		/// <summary>
		/// Holds the whole Cassa object rather than bridator id.
		/// </summary>
		private Cassa cassaacconto;
		private decimal importo;
		private string riferimento;
		/// <summary>
		/// Nullable, so null means the entry is tied to no component.
		/// </summary>
		private int? idprenotazionicomponenti;
		private decimal utilizzato;
		private decimal residuo;
		private decimal utilizzo;
		private decimal utilizzoprecedente;

		public int Id
		{
			get { return this.id; }
			set
			{
				this.id = value;
				this.OnPropertyChanged("Id");
			}
		}

		public Cassa CassaAcconto
		{
			get { return this.cassaacconto; }
			set
			{
				this.cassaacconto = value;
				// The string passed to OnPropertyChanged must match the property name exactly, or
				// bindings listening for this property will not refresh.
				this.OnPropertyChanged("CassaAcconto");
			}
		}

		public decimal Importo
		{
			get { return this.importo; }
			set
			{
				this.importo = value;
				this.OnPropertyChanged("Importo");
			}
		}

		public string Riferimento
		{
			get { return this.riferimento; }
			set
			{
				this.riferimento = value;
				this.OnPropertyChanged("Riferimento");
			}
		}

		public int? IdPrenotazioniComponenti
		{
			get { return this.idprenotazionicomponenti; }
			set
			{
				this.idprenotazionicomponenti = value;
				this.OnPropertyChanged("IdPrenotazioniComponenti");
			}
		}

		public decimal Utilizzato
		{
			get { return this.utilizzato; }
			set
			{
				this.utilizzato = value;
				this.OnPropertyChanged("Utilizzato");
			}
		}

		public decimal Residuo
		{
			get { return this.residuo; }
			set
			{
				this.residuo = value;
				this.OnPropertyChanged("Residuo");
			}
		}

		public decimal Utilizzo
		{
			get { return this.utilizzo; }
			set
			{
				this.utilizzo = value;
				this.OnPropertyChanged("Utilizzo");
			}
		}

		public decimal UtilizzoPrecedente
		{
			get { return this.utilizzoprecedente; }
			set
			{
				this.utilizzoprecedente = value;
				this.OnPropertyChanged("UtilizzoPrecedente");
			}
		}
	}
}
