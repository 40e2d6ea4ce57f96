/*
 * Stores one unit's yearly figures (expenses, issued and paid amounts, unpaid balance and notes)
 * as a bindable row with change notification on each setter. Only the unit id and the year are
 * required. Every amount is nullable and left out of validation.
 */
using Libreria;
using System.ComponentModel;

namespace BilancioConsuntivo.Model
{
	public class Condominidatiannuali : ZENRELORModel, IDataErrorInfo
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
		private decimal? spese;
		[CifreIntere(5), CifreDecimali(2)]
		public decimal? Spese
		{ get => spese; set { spese = value; OnPropertyChanged(); } }
		private decimal? bolletteemesse;
		[CifreIntere(5), CifreDecimali(2)]
		public decimal? BilancioConsuntivoEmesse
		{ get => bolletteemesse; set { bolletteemesse = value; OnPropertyChanged(); } }
		private decimal? insoluto;
		[CifreIntere(5), CifreDecimali(2)]
		public decimal? Insoluto
		{ get => insoluto; set { insoluto = value; OnPropertyChanged(); } }
		private decimal? bollettepagate;
		[CifreIntere(5), CifreDecimali(2)]
        public decimal? BilancioConsuntivoPagate
		{ get => bollettepagate; set { bollettepagate = value; OnPropertyChanged(); } }
		private string annotazioni;
		[LunghezzaMax(999)]
		public string Annotazioni
		{ get => annotazioni; set { annotazioni = value; OnPropertyChanged(); } }

        // Campo per IDataErrorInfo
        public string Error
		{ get { return null; } }
		/// <summary>
		/// Both checks run on every call and together set IsValid, while the returned message
		/// belongs only to the requested column. A lookup for "Spese" therefore returns null even
		/// when the row is invalid.
		/// </summary>
		public string this[string columnName]
		{
			get
			{
				// The reset comes first so that a row that was invalid becomes valid again once
				// both fields are filled.
				IsValid = true;
				string msgckdati = "Campo obbligatorio";
				string Message = null;
				if (this.IdCondomino == 0) { IsValid = false; if (columnName == "IdCondomino") Message = msgckdati; }
				if (this.Anno == 0) { IsValid = false; if (columnName == "Anno") Message = msgckdati; }
				return Message;
			}
		}
	}
}
