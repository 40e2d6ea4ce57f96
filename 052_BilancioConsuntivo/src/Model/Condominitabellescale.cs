/*
 * Validates the staircase-to-table link through IDataErrorInfo and updates the inherited IsValid
 * flag as it goes.
 */
using Libreria;
using System.ComponentModel;

namespace BilancioConsuntivo.Model
{
	/// <summary>
	/// Links one staircase to one thousandths table with bridator share; Scala and Descrizione are
	/// display fields with no change notification.
	/// </summary>
	public class Condominitabellescale : ZENRELORModel, IDataErrorInfo
	{
		private int id;
		public int Id
		{ get => id; set {id = value; OnPropertyChanged(); } }
		private int idtabella;
		public int IdTabella
		{ get => idtabella; set { idtabella = value; OnPropertyChanged(); } }
		private int idscala;
		public int IdScala
		{ get => idscala; set { idscala = value; OnPropertyChanged(); } }
		/// <summary>
		/// This share is non-nullable, unlike the one in Condominimillesimi, so it starts at 0
		/// rather than null.
		/// </summary>
		private decimal millesimi;
		[CifreIntere(4), CifreDecimali(3)]
		public decimal Millesimi
		{ get => millesimi; set { millesimi = value; OnPropertyChanged(); } }
		// Campo per IDataErrorInfo
		public string Error
		{ get { return null; } }
		/// <summary>
		/// Every call recomputes IsValid from all three checks. Because Millesimi is not nullable,
		/// an unset share reads as 0 and is reported as missing, so a zero share marks the row
		/// invalid.
		/// </summary>
		public string this[string columnName]
		{
			get
			{
				IsValid = true;
				string msgckdati = "Campo obbligatorio";
				string Message = null;
				if (this.IdTabella == 0) { IsValid = false; if (columnName == "IdTabella") Message = msgckdati; }
				if (this.IdScala == 0) { IsValid = false; if (columnName == "IdScala") Message = msgckdati; }
				if (this.Millesimi == 0) { IsValid = false; if (columnName == "Millesimi") Message = msgckdati; }
				return Message;
			}
		}

		public string Scala { get; set; }
		public string Descrizione { get; set; }
	}
}
