/*
 * Holds one deposit record: document type, date, number and sectional, the amount and its tax, the
 * payment type, an optional booking detail link and agency flag, and the accommodation facility.
 * Every stored property writes its backing field and then calls OnPropertyChanged with its own
 * name, so bound views follow each edit. No setter compares old and new values, so assigning the
 * same value notifies again. The auto-properties declared after the constructor carry extra
 * working values and raise no notification at all.
 */
using Libreria;
using System;
using System.Data.Common;
using System.Xml.Serialization;

namespace Prenotazioni.Model
{
	///	<summary>
	/// Classe Prenotazioniacconti.
	///	</summary>
    [Serializable()]
    public partial class Prenotazioniacconti : ZENRELORModel
	{
        #region Variabili


        /// <summary>
        /// Change these only through their properties: writing a field directly skips the change
        /// notification that views rely on.
        /// </summary>
        private int id;
		private int idcassa;
		private string tipodocumento;
		private DateTime datadocumento;
		private int numerodocumento;
		private int sezionale;
		private decimal importo;
		private decimal importotax;
		private int idtipoincasso;
		private string testodocumento;
		/// <summary>
		/// Nullable, so a deposit can lack a booking detail or an agency flag, and null stays
		/// distinct from 0 and false.
		/// </summary>
		private int? idprenotazionedettaglio;
		private bool? swaccontoagenzia;
		private int idstrutturaricettiva;
		#endregion


		/// <summary>
        /// Proprietà Id
		/// </summary>
		public int Id 
		{ 
			get { return id; }
			// The string passed must stay identical to the property name; renaming the property
			// without renaming the string leaves listeners waiting on a name that is never raised.
			set { id = value; OnPropertyChanged("Id"); }
		}

		/// <summary>
        /// Proprietà IdCassa
		/// </summary>
		public int IdCassa 
		{ 
			get { return idcassa; }
			set { idcassa = value; OnPropertyChanged("IdCassa"); }
		}

		/// <summary>
        /// Proprietà TipoDocumento
		/// </summary>
		public string TipoDocumento 
		{ 
			get { return tipodocumento; }
			set { tipodocumento = value; OnPropertyChanged("TipoDocumento"); }
		}

		/// <summary>
        /// Proprietà DataDocumento
		/// </summary>
		public DateTime DataDocumento 
		{ 
			get { return datadocumento; }
			set { datadocumento = value; OnPropertyChanged("DataDocumento"); }
		}

		/// <summary>
        /// Proprietà NumeroDocumento
		/// </summary>
		public int NumeroDocumento 
		{ 
			get { return numerodocumento; }
			set { numerodocumento = value; OnPropertyChanged("NumeroDocumento"); }
		}

		/// <summary>
        /// Proprietà Sezionale
		/// </summary>
		public int Sezionale 
		{ 
			get { return sezionale; }
			set { sezionale = value; OnPropertyChanged("Sezionale"); }
		}

		/// <summary>
        /// Proprietà Importo
		/// </summary>
		public decimal Importo 
		{ 
			get { return importo; }
			// Importo and ImportoTax are independent decimals; nothing in this class derives one
			// from the other or checks them against each other.
			set { importo = value; OnPropertyChanged("Importo"); }
		}

		/// <summary>
        /// Proprietà ImportoTax
		/// </summary>
		public decimal ImportoTax 
		{ 
			get { return importotax; }
			set { importotax = value; OnPropertyChanged("ImportoTax"); }
		}

		/// <summary>
        /// Proprietà IdTipoIncasso
		/// </summary>
		public int IdTipoIncasso 
		{ 
			get { return idtipoincasso; }
			set { idtipoincasso = value; OnPropertyChanged("IdTipoIncasso"); }
		}

		/// <summary>
        /// Proprietà TestoDocumento
		/// </summary>
		public string TestoDocumento 
		{ 
			get { return testodocumento; }
			set { testodocumento = value; OnPropertyChanged("TestoDocumento"); }
		}

		/// <summary>
        /// Proprietà IdPrenotazioneDettaglio
		/// </summary>
		public int? IdPrenotazioneDettaglio 
		{ 
			get { return idprenotazionedettaglio; }
			set { idprenotazionedettaglio = value; OnPropertyChanged("IdPrenotazioneDettaglio"); }
		}

		/// <summary>
        /// Proprietà swAccontoAgenzia
		/// </summary>
		public bool? swAccontoAgenzia 
		{ 
			get { return swaccontoagenzia; }
			// A three-state flag: true, false, or null when never set.
			set { swaccontoagenzia = value; OnPropertyChanged("swAccontoAgenzia"); }
		}

		     /// <summary>
        /// Proprietà IdStrutturaRicettiva
		/// </summary>
		public int IdStrutturaRicettiva 
		{ 
			get { return idstrutturaricettiva; }
			set { idstrutturaricettiva = value; OnPropertyChanged("IdStrutturaRicettiva"); }
		}

        #region COSTRUCTOR
        public Prenotazioniacconti()
        {
            // Sezionale starts at 1 rather than the int default 0. Because it is assigned through
            // the property, a change notification for Sezionale fires during construction.
            Sezionale = 1;
        }
        #endregion

        #region PROPRIETA' NO DATABASE

        /// <summary>
        /// Proprietà CodiceHashDettaglio
        /// </summary>
        [XmlIgnore]
        public int CodiceHashDettaglio { get; set; }

        /// <summary>
        /// Proprietà Scontrino
        /// </summary>
        public string Scontrino { get; set; }

        /// <summary>
        /// Proprietà Utilizzato
        /// </summary>
        public decimal Utilizzato { get; set; }

        /// <summary>
        /// Proprietà Residuo
        /// </summary>
        public decimal Residuo { get; set; }

        /// <summary>
        /// Proprietà swSospeso
        /// </summary>
        public bool swSospeso { get; set; }
        #endregion
    }
}
