/*
 * Bindable record of an accommodation property, listed in the view model's filter. Each property
 * has a private backing field, and its setter stores the value and then raises OnPropertyChanged
 * with the property's own name, so bound controls refresh. The setter raises the event even when
 * the new value equals the old one. The view model passes Id to every document, data and header
 * query. It resolves IdAzienda to a company, whose registry id selects the bank accounts offered
 * for the letter.
 */
using Libreria;


namespace LetteraAccompagnatoria.Model
{
	public class Strutturericettive : ZENRELORModel
	{
		int id;
		/// <summary>
		/// Id is the key that Stampa passes to GetDocumenti, GetDati and GetIntestazioneAziende.
		/// </summary>
		public int Id
		{
			get { return id; }
			set
			{
				id = value; OnPropertyChanged("Id");
			}
		}


		string descrizione;
		public string Descrizione
		{
			get { return descrizione; }
			set
			{
				descrizione = value; OnPropertyChanged("Descrizione");
			}
		}


		string tipoesercizio;
		public string TipoEsercizio
		{
			get { return tipoesercizio; }
			set
			{
				tipoesercizio = value; OnPropertyChanged("TipoEsercizio");
			}
		}


		string categoria;
		public string Categoria
		{
			get { return categoria; }
			set
			{
				categoria = value; OnPropertyChanged("Categoria");
			}
		}

		/// <summary>
		/// Nullable, yet GetDatiIban reads bridator Value directly, so a property without a company
		/// cannot be selected.
		/// </summary>
		short? idazienda;
		public short? IdAzienda
		{
			get { return idazienda; }
			set
			{
				idazienda = value; OnPropertyChanged("IdAzienda");
			}
		}


		int? idattivita;
		public int? IdAttivita
		{
			get { return idattivita; }
			set
			{
				idattivita = value; OnPropertyChanged("IdAttivita");
			}
		}


		string comunesede;
		public string ComuneSede
		{
			get { return comunesede; }
			set
			{
				comunesede = value; OnPropertyChanged("ComuneSede");
			}
		}


		int codiceazienda;
		public int CodiceAzienda
		{
			get { return codiceazienda; }
			set
			{
				codiceazienda = value; OnPropertyChanged("CodiceAzienda");
			}
		}


		int codiceattivita;
		public int CodiceAttivita
		{
			get { return codiceattivita; }
			set
			{
				codiceattivita = value; OnPropertyChanged("CodiceAttivita");
			}
		}


		string provinciasede;
		public string ProvinciaSede
		{
			get { return provinciasede; }
			set
			{
				provinciasede = value; OnPropertyChanged("ProvinciaSede");
			}
		}


		string codiceinvioistat;
		public string CodiceInvioIstat
		{
			get { return codiceinvioistat; }
			set
			{
				codiceinvioistat = value; OnPropertyChanged("CodiceInvioIstat");
			}
		}
	}

}
