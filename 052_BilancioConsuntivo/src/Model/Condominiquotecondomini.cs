/*
 * Holds the amount one unit owes for a given instalment in a given month and year, as a bindable
 * row. Five fields are required, including Importo, so a zero amount counts as missing and makes
 * the row invalid. Quota and Descrizione notify on change but are not validated.
 */
using Libreria;
using System.ComponentModel;

namespace BilancioConsuntivo.Model
{
	public class Condominiquotecondomini : ZENRELORModel, IDataErrorInfo
	{
		private int id;
		public int Id
		{ get => id; set { id = value; OnPropertyChanged(); } }
		private int idcondomino;
		public int IdCondomino
		{ get => idcondomino; set { idcondomino = value; OnPropertyChanged(); } }
		private int anno;
		[CifreIntere(4)]
		public int Anno
		{ get => anno; set { anno = value; OnPropertyChanged(); } }
		private int mese;
		[CifreIntere(2)]
		public int Mese
		{ get => mese; set { mese = value; OnPropertyChanged(); } }
		private int idquota;
		public int IdQuota
		{ get => idquota; set { idquota = value; OnPropertyChanged(); } }
		private decimal importo;
		[CifreIntere(5), CifreDecimali(2)]
		public decimal Importo
		{ get => importo; set { importo = value; OnPropertyChanged(); } }

        // Campo per IDataErrorInfo
        public string Error
		{ get { return null; } }
		/// <summary>
		/// Mese is checked only against zero here, so a value such as 13 passes this indexer. As in
		/// the other models, IsValid reflects every check, while the message is for the requested
		/// column alone.
		/// </summary>
		public string this[string columnName]
		{
			get
			{
				IsValid = true;
				string msgckdati = "Campo obbligatorio";
				string Message = null;
				if (this.IdCondomino == 0) { IsValid = false; if (columnName == "IdCondomino") Message = msgckdati; }
				if (this.Anno == 0) { IsValid = false; if (columnName == "Anno") Message = msgckdati; }
				if (this.Mese == 0) { IsValid = false; if (columnName == "Mese") Message = msgckdati; }
				if (this.IdQuota == 0) { IsValid = false; if (columnName == "IdQuota") Message = msgckdati; }
				if (this.Importo == 0) { IsValid = false; if (columnName == "Importo") Message = msgckdati; }
				return Message;
			}
		}

		private int quota;

		public int Quota
		{
			get { return quota; }
			set { quota = value; OnPropertyChanged(); }
		}

		private string descrizione;

		public string Descrizione
		{
			get { return descrizione; }
			set { descrizione = value; OnPropertyChanged(); }
		}

	}
}
