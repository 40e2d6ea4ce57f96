/*
 * Defines an instalment type per company with a numeric code, a description and an optional rate
 * kind, as a bindable row with notifying setters. Company, code and a non-empty description are
 * required. TipoRata is never checked.
 */
using Libreria;
using System;
using System.ComponentModel;

namespace BilancioConsuntivo.Model
{
	public class Condominiquote : ZENRELORModel, IDataErrorInfo
	{
		private int id;
		public int Id
		{ get => id; set {id = value; OnPropertyChanged(); } }
		private short idazienda;
        public short IdAzienda
		{ get => idazienda; set { idazienda = value; OnPropertyChanged(); } }
		private short codice;
		[CifreIntere(2)]
		public short Codice
		{ get => codice; set { codice = value; OnPropertyChanged(); } }
		private string descrizione;
		[LunghezzaMax(30)]
		public string Descrizione
		{ get => descrizione; set { descrizione = value; OnPropertyChanged(); } }
		private string? tiporata;

		public string? TipoRata
		{ get => tiporata; set { tiporata = value; OnPropertyChanged(); } }

		// Campo per IDataErrorInfo
		public string Error
		{ get { return null; } }
		/// <summary>
		/// All three checks run on each call to set IsValid. A null or empty Descrizione fails in
		/// the same way as a zero id or code.
		/// </summary>
		public string this[string columnName]
		{
			get
			{
				IsValid = true;
				string msgckdati = "Campo obbligatorio";
				string Message = null;
				if (this.IdAzienda == 0) { IsValid = false; if (columnName == "IdAzienda") Message = msgckdati; }
				if (this.Codice == 0) { IsValid = false; if (columnName == "Codice") Message = msgckdati; }
                if (String.IsNullOrEmpty(this.Descrizione)) { IsValid = false; if (columnName == "Descrizione") Message = msgckdati; }
                return Message;
			}
		}
	}
}
