/*
 * Defines the bindable types of the request screen: an entity with validation, the flattened row
 * shown in the list, the state choices for the filter, and the server's reply. Each setter stores
 * the value and then calls OnPropertyChanged with the property's name so bound controls refresh.
 * For that to work, each name string must match its property exactly.
 */
using System;
using Libreria;
using Libreria.Model;
using System.ComponentModel;

namespace RichiestaServiziApp.Model
{
	public class Richiestaserviziapp : ZENRELORModel, IDataErrorInfo
	{
		private int id;

		public int Id
		{
			get { return id; }
			set { id = value; OnPropertyChanged("Id"); }
		}

		private int idrichiesta;

		public int IdRichiesta
		{
			get { return idrichiesta; }
			set { idrichiesta = value; OnPropertyChanged("IdRichiesta"); }
		}

		private int? idprenotazionecomponente;

		public int? IdPrenotazioneComponente
		{
			get { return idprenotazionecomponente; }
			set { idprenotazionecomponente = value; OnPropertyChanged("IdPrenotazioneComponente"); }
		}

		private string testorichiesta;

		public string TestoRichiesta
		{
			get { return testorichiesta; }
			set { testorichiesta = value; OnPropertyChanged("TestoRichiesta"); }
		}

		private int? statorichiesta;

		public int? StatoRichiesta
		{
			get { return statorichiesta; }
			set { statorichiesta = value; OnPropertyChanged("StatoRichiesta"); }
		}

		private DateTime? datarichiesta;

		public DateTime? DataRichiesta
		{
			get { return datarichiesta; }
			set { datarichiesta = value; OnPropertyChanged("DataRichiesta"); }
		}
		

		/// <summary>
		/// Null means there is no object-level error; only the per-column indexer below reports
		/// one.
		/// </summary>
		public string Error
		{
			get
			{
				return null;
			}
		}

		/// <summary>
		/// WPF calls this indexer once per bound column. It resets IsValid to true, then an
		/// IdRichiesta of 0 marks the whole object invalid whichever column is asked, but only the
		/// IdRichiesta column gets the message. For example, a call for TestoRichiesta with
		/// IdRichiesta 0 returns null yet leaves IsValid false.
		/// </summary>
		public string this[string columnName]
		{
			get
			{
				IsValid = true;
				string messaggioerrorecampovuoto = "Campo obbligatorio";
				string messaggioErrore = null;
				if (IdRichiesta == 0)
				{
					IsValid = false;
					if (columnName == "IdRichiesta")
						messaggioErrore = messaggioerrorecampovuoto;
				}

				return messaggioErrore;
			}
		}
	}

	/// <summary>
	/// A flattened row for the list, joining the request with bridator booking and room.
	/// </summary>
	public class InfoRichiesta : ZENRELORModel
	{
		private string camera;

		public string Camera
		{
			get { return camera; }
			set { camera = value; OnPropertyChanged("Camera"); }
		}

		private string testorichiesta;

		public string TestoRichiesta
		{
			get { return testorichiesta; }
			set { testorichiesta = value; OnPropertyChanged("TestoRichiesta"); }
		}

		private int? stato;

		public int? Stato
		{
			get { return stato; }
			set { stato = value; OnPropertyChanged("Stato"); }
		}

		private string prenotazione;

		public string Prenotazione
		{
			get { return prenotazione; }
			set { prenotazione = value; OnPropertyChanged("Prenotazione"); }
		}

		private DateTime? datarichiesta;

		public DateTime? DataRichiesta
		{
			get { return datarichiesta; }
			set { datarichiesta = value; OnPropertyChanged("DataRichiesta"); }
		}

		private DateTime? dataprenotazione;

		public DateTime? DataPrenotazione
		{
			get { return dataprenotazione; }
			set { dataprenotazione = value; OnPropertyChanged("DataPrenotazione"); }
		}

		private int idrichiesta;

		public int IdRichiesta
		{
			get { return idrichiesta; }
			set { idrichiesta = value; OnPropertyChanged("IdRichiesta"); }
		}

		/// <summary>
		/// Computed on each read from stato: 0, 1 and 2 have their own labels, while null or any
		/// other number reads as "Inevasa".
		/// </summary>
		public string DescrizioneStato
        {
            get
            {
				string result = "Inevasa";
				switch (stato)
				{
					case 0:
						result = "Rifiutata";
						break;
					case 1:
						result = "Confermata";
						break;
					case 2:
						result = "Cancellata";
						break;
					default:
						break;
				}
				return result;
            }
        }
	}

	/// <summary>
	/// Id is compared with a request's StatoRichiesta when filtering; Descrizione is the text shown
	/// in the filter list.
	/// </summary>
	public class Stato
	{
		public int? Id { get; set; }
		public string Descrizione { get; set; }
	}

	/// <summary>
	/// Deserialized from the server's reply to the POST; the caller puts Errori in its error
	/// message.
	/// </summary>
	public class Response
	{
		public string Esito { get; set; }
		public string Errori { get; set; }
    }

}
