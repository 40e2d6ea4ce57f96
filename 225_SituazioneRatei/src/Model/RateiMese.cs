/*
 * Holds one row for a single employment relationship: the person's name, number and dates, plus
 * one item identified by IdRateo with a Tipo, a Descrizione and a Valore. Each setter stores its
 * field and then calls the inherited OnPropertyChanged with the property's own name, the same
 * pattern ControlloRatei uses.
 */
using System;
using Libreria;

namespace SituazioneRatei.Model
{



	public class RateiMese : ZENRELORModel
	{


	#region campi interni

		int idrapportolavoro;
		string nome;
		int? matricola;
		DateTime? dataassunzione;
		DateTime? datalicenziamento;
		int idrateo;
		string tipo;
		string descrizione;
		/// <summary>
		/// Valore is a plain decimal, so an unset amount reads as 0 rather than null, and this
		/// class has no Previsto and Operato split and no derived residual.
		/// </summary>
		decimal valore;


	#endregion

	#region proprieta

		public int IdRapportoLavoro
		{
			get { return idrapportolavoro; }
			set { idrapportolavoro = value; OnPropertyChanged("IdRapportoLavoro"); }
		}

		public string Nome
		{
			get { return nome; }
			set { nome = value; OnPropertyChanged("Nome"); }
		}

		public int? Matricola
		{
			get { return matricola; }
			set { matricola = value; OnPropertyChanged("Matricola"); }
		}

		public DateTime? DataAssunzione
		{
			get { return dataassunzione; }
			set { dataassunzione = value; OnPropertyChanged("DataAssunzione"); }
		}

		public DateTime? DataLicenziamento
		{
			get { return datalicenziamento; }
			set { datalicenziamento = value; OnPropertyChanged("DataLicenziamento"); }
		}

		public int IdRateo
		{
			get { return idrateo; }
			set { idrateo = value; OnPropertyChanged("IdRateo"); }
		}

		public string Tipo
		{
			get { return tipo; }
			set { tipo = value; OnPropertyChanged("Tipo"); }
		}

		public string Descrizione
		{
			get { return descrizione; }
			set { descrizione = value; OnPropertyChanged("Descrizione"); }
		}

		public decimal Valore
		{
			get { return valore; }
			set { valore = value; OnPropertyChanged("Valore"); }
		}

	#endregion

	}
}
