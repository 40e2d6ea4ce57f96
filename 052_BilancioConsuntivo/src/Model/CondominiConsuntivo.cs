/*
 * Represents one line of a building's final accounts for a year, split by allocation code, table
 * and optional staircase, with debit and credit amounts. The derived Saldo is computed on every
 * read from Dare and Avere. Both of those setters also announce a Saldo change, so bound views
 * refresh it. The IDataErrorInfo indexer treats building, year and table as required and updates
 * the inherited IsValid flag.
 */
using Libreria;
using System.ComponentModel;

namespace BilancioConsuntivo.Model
{
	public class CondominiConsuntivo : ZENRELORModel, IDataErrorInfo
	{
		private int id;
		public int Id
		{ get => id; set { id = value; OnPropertyChanged(); } }
		private short idcondominio;
        public short IdCondominio
		{ get => idcondominio; set { idcondominio = value; OnPropertyChanged(); } }
		private int anno;
		[CifreIntere(4)]
		public int Anno
		{ get => anno; set { anno = value; OnPropertyChanged(); } }
		private string codiceriparto;
		[LunghezzaMax(10)]
		public string CodiceRiparto
		{ get => codiceriparto; set { codiceriparto = value; OnPropertyChanged(); } }
		private int idtabella;
		public int IdTabella
		{ get => idtabella; set { idtabella = value; OnPropertyChanged(); } }
		private int? idscala;
		public int? IdScala
		{ get => idscala; set { idscala = value; OnPropertyChanged(); } }
		private string descrizione;
		[LunghezzaMax(40)]
		public string Descrizione
		{ get => descrizione; set { descrizione = value; OnPropertyChanged(); } }
		private decimal? dare;
		[CifreIntere(6), CifreDecimali(2)]
		public decimal? Dare
		{ get => dare; set { dare = value; OnPropertyChanged(); OnPropertyChanged("Saldo"); } }
		private decimal? avere;
		[CifreIntere(6), CifreDecimali(2)]
		public decimal? Avere
		{ get => avere; set { avere = value; OnPropertyChanged(); OnPropertyChanged("Saldo"); } }

        // Campo per IDataErrorInfo
        public string Error
		{ get { return null; } }
		/// <summary>
		/// IsValid is reset and recomputed from all three checks on each call. The message is
		/// returned only for the requested column, and a zero Anno counts as missing.
		/// </summary>
		public string this[string columnName]
		{
			get
			{
				IsValid = true;
				string msgckdati = "Campo obbligatorio";
				string Message = null;
				if (this.IdCondominio == 0) { IsValid = false; if (columnName == "IdCondominio") Message = msgckdati; }
				if (this.Anno == 0) { IsValid = false; if (columnName == "Anno") Message = msgckdati; }
				if (this.IdTabella == 0) { IsValid = false; if (columnName == "IdTabella") Message = msgckdati; }
				return Message;
			}
		}
		public decimal? Saldo
		{ get { return Dare.SottraiValore(Avere); } }

        private string tabella;

        public string Tabella
        {
            get { return tabella; }
            set { tabella = value; OnPropertyChanged(); }
        }


        private string scala;

        public string Scala
        {
            get { return scala; }
            set { scala = value; OnPropertyChanged(); }
        }

		/// <summary>
		/// Unlike Tabella and Scala, this auto-property raises no change notification, so a bound
		/// view will not see later assignments.
		/// </summary>
		public string DescrizioneTabella { get; set; }

    }
}
