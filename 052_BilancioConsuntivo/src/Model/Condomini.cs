/*
 * Holds one building unit (staircase, interior number, owner and optional tenant) as a bindable
 * model whose setters raise property-change notifications. The constructor creates three child
 * collections for yearly data, thousandths shares and instalment amounts, so a new instance can
 * take rows without null checks. The owner and tenant Anagrafica objects sit beside their numeric
 * ids, and nothing here keeps the two in step. Validation goes through the IDataErrorInfo indexer,
 * which also updates the inherited IsValid flag.
 */
using GestioneAnagrafica.Model;
using Libreria;
using System.Collections.ObjectModel;
using System.ComponentModel;

namespace BilancioConsuntivo.Model
{
	public class Condomini : ZENRELORModel, IDataErrorInfo
	{
		private int id;
		public int Id
		{ get => id; set { id = value; OnPropertyChanged(); } }
		private int idscala;
		public int IdScala
		{ get => idscala; set { idscala = value; OnPropertyChanged(); } }
		private string interno;
		[LunghezzaMax(10)]
		public string Interno
		{ get => interno; set { interno = value; OnPropertyChanged(); } }
		private int idanagraficaproprietario;
		public int IdAnagraficaProprietario
		{ get => idanagraficaproprietario; set { idanagraficaproprietario = value; OnPropertyChanged(); } }
        private int? idanagraficaconduttore;
        public int? IdAnagraficaConduttore
        { get => idanagraficaconduttore; set { idanagraficaconduttore = value; OnPropertyChanged(); } }
        private string annotazioni;
        [LunghezzaMax(999)]
        public string Annotazioni
        { get => annotazioni; set { annotazioni = value; OnPropertyChanged(); } }
        private decimal? quotalavori;
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? QuotaLavori
        { get => quotalavori; set { quotalavori = value; OnPropertyChanged(); } }

        // Campo per IDataErrorInfo
        public string Error
		{ get { return null; } }
		/// <summary>
		/// Each call recomputes IsValid from all three required fields, whatever column is asked
		/// for, and returns a message only for that column. Example: IdScala 0, Interno "3B",
		/// IdAnagraficaProprietario 12, queried for "Interno": the result is null, yet IsValid ends
		/// false. IsValid therefore reflects the whole row as of the last call.
		/// </summary>
		public string this[string columnName]
		{
			get
			{
				IsValid = true;
				string msgckdati = "Campo obbligatorio";
				string Message = null;
				if (this.IdScala == 0) { IsValid = false; if (columnName == "IdScala") Message = msgckdati; }
				if (string.IsNullOrEmpty(this.Interno)) { IsValid = false; if (columnName == "Interno") Message = msgckdati; }
				if (this.IdAnagraficaProprietario == 0) { IsValid = false; if (columnName == "IdAnagraficaProprietario") Message = msgckdati; }
				return Message;
			}
		}

		/// <summary>
		/// Assigning a new collection later through a setter replaces it and raises a notification.
		/// Adding items instead relies on the collection's own change events.
		/// </summary>
		public Condomini()
		{
            this.ListaDatiAnnuali = new ObservableCollection<Condominidatiannuali>();
            this.ListaMillesimi = new ObservableCollection<Condominimillesimi>();
			this.ListaQuote = new ObservableCollection<Condominiquotecondomini>();
        }
		private ObservableCollection<Condominidatiannuali> listadatiannuali;

		public ObservableCollection<Condominidatiannuali> ListaDatiAnnuali
		{
			get { return listadatiannuali; }
			set { listadatiannuali = value; OnPropertyChanged(); }
		}

        private ObservableCollection<Condominimillesimi> listamillesimi;

        public ObservableCollection<Condominimillesimi> ListaMillesimi
        {
            get { return listamillesimi; }
            set { listamillesimi = value; OnPropertyChanged(); }
        }

		private ObservableCollection<Condominiquotecondomini> listaquote;

		public ObservableCollection<Condominiquotecondomini> ListaQuote
		{
			get { return listaquote; }
			set { listaquote = value; OnPropertyChanged(); }
		}

        private Anagrafica? anagraficaproprietario;

        public Anagrafica? AnagraficaProprietario
        {
            get { return anagraficaproprietario; }
            set { anagraficaproprietario = value; OnPropertyChanged(); }
        }

        private Anagrafica? anagraficaconduttore;

        public Anagrafica? AnagraficaConduttore
        {
            get { return anagraficaconduttore; }
            set { anagraficaconduttore = value; OnPropertyChanged(); }
        }

    }
}
