/*
 * Bindable record whose setters each report their property name through the inherited
 * OnPropertyChanged. It implements IDataErrorInfo, so a binding that asks for errors receives one
 * message per column and the inherited IsValid flag is updated.
 */
using System;
using Libreria;
using System.ComponentModel;
using System.Windows.Media.Media3D;
using System.Windows;

namespace LibreriaMagazzino.Model
{
	/// <summary>
	/// Links an article to a sellable and a non-sellable counterpart, each with bridator own code and
	/// description; only IdArticolo is validated.
	/// </summary>
	public class Articoliricambiconsumabili : ZENRELORModel, IDataErrorInfo
	{
		private int id;
		public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }
		private int idarticolo;
		public int IdArticolo { get { return idarticolo; } set { idarticolo = value; OnPropertyChanged("IdArticolo"); } }
		private int? idarticolovendibile;
		public int? IdArticoloVendibile { get { return idarticolovendibile; } set { idarticolovendibile = value; OnPropertyChanged("IdArticoloVendibile"); } }
		private String? codicesi = null;
		public String? CodiceSi { get { return codicesi; } set { codicesi = value; OnPropertyChanged("CodiceSi"); } }
		private String? codiceno = null;
		public String? CodiceNo { get { return codiceno; } set { codiceno = value; OnPropertyChanged("CodiceNo"); } }
		private int? idarticolononvendibile;
		public int? IdArticoloNonVendibile { get { return idarticolononvendibile; } set { idarticolononvendibile = value; OnPropertyChanged("IdArticoloNonVendibile"); } }

		#region IDataErrorInfo Members
		/// <summary>
		/// The object-level error is always null; validation is reported only per column through
		/// the indexer.
		/// </summary>
		public string? Error { get { return null; } }
		/// <summary>
		/// Each query first resets IsValid to true, then sets it to false whenever IdArticolo is 0,
		/// whichever column is asked about. The "Campo obbligatorio" message is returned only for
		/// the IdArticolo column, so a query for CodiceSi while IdArticolo is 0 returns null yet
		/// still leaves IsValid false.
		/// </summary>
		public string? this[string columnName]
		{
			get
			{
				this.IsValid = true;
				string obbligatorio = "Campo obbligatorio";
				string? result = null;
				if (IdArticolo == 0) { this.IsValid = false; if (columnName == "IdArticolo") result = obbligatorio; }
				return result;
			}
		}
		#endregion

		private string? descrizionesi;
		public string? DescrizioneSI { get { return descrizionesi; } set { descrizionesi = value; OnPropertyChanged("DescrizioneSI"); } }

		private string? descrizioneno;
		public string? DescrizioneNO { get { return descrizioneno; } set { descrizioneno = value; OnPropertyChanged("DescrizioneNO"); } }


	}

}
