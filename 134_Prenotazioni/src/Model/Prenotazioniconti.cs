/*
 * Represents one account split of a booking detail: the account number, a charge code, an optional
 * billing party, a document type, and the departments assigned to that account. The departments
 * are held both as a collection and as a string. Properties store their value and notify by name.
 * The IDataErrorInfo indexer checks three required fields on every query, returns the message only
 * for the requested column and updates IsValid for the whole record.
 */
using Libreria;
using System;
using System.Collections.ObjectModel;
using System.Data.Common;
using System.ComponentModel;

namespace Prenotazioni.Model
{
	///	<summary>
	/// Classe Prenotazioniconti.
	///	</summary>
    [Serializable()]
    public partial class Prenotazioniconti : ZENRELORModel, System.ComponentModel.IDataErrorInfo
    {
		#region Variabili


		private int id;
		private int idprenotazionedettaglio;
		private byte conto;
		private string addebito;
		private int? idanagraficafatturazione;
		/// <summary>
		/// Replacing the collection raises ListaReparti; adding or removing items raises only the
		/// collection's own CollectionChanged, not this object's notification.
		/// </summary>
		private ObservableCollection<Prenotazionicontireparti> listareparti;
		/// <summary>
		/// Kept separately from ListaReparti; nothing in this class rebuilds one from the other.
		/// </summary>
		private string reparti;
		private string tipodocumento;
		#endregion

		/// <summary>
        /// Proprietà Id
		/// </summary>
		public int Id 
		{ 
			get { return id; }
			set { id = value; OnPropertyChanged("Id"); }
		}

		/// <summary>
        /// Proprietà IdPrenotazioneDettaglio
		/// </summary>
		public int IdPrenotazioneDettaglio 
		{ 
			get { return idprenotazionedettaglio; }
			set { idprenotazionedettaglio = value; OnPropertyChanged("IdPrenotazioneDettaglio"); }
		}

		/// <summary>
        /// Proprietà Conto
		/// </summary>
		public byte Conto 
		{ 
			get { return conto; }
			set { conto = value; OnPropertyChanged("Conto"); }
		}

		/// <summary>
        /// Proprietà Addebito
		/// </summary>
        [LunghezzaMax(1)]
		public string Addebito 
		{ 
			get { return addebito; }
			set { addebito = value; OnPropertyChanged("Addebito"); }
		}

		/// <summary>
        /// Proprietà IdAnagraficaFatturazione
		/// </summary>
		public int? IdAnagraficaFatturazione 
		{ 
			get { return idanagraficafatturazione; }
			set { idanagraficafatturazione = value; OnPropertyChanged("IdAnagraficaFatturazione"); }
		}

		/// <summary>
        /// Proprietà ListaReparti
		/// </summary>
		public ObservableCollection<Prenotazionicontireparti> ListaReparti 
		{ 
			get { return listareparti; }
			set { listareparti = value; OnPropertyChanged("ListaReparti"); }
		}

		/// <summary>
        /// Proprietà Reparti
		/// </summary>
		public string Reparti 
		{ 
			get { return reparti; }
			set { reparti = value; OnPropertyChanged("Reparti"); }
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
		 /// Always null: there is no record-level error text, only per-column messages.
		 /// </summary>
		 public string Error { get { return null; } }
        public string this[string columnName]
        {
            get
            {

                IsValid = true;

                string messaggio = "Campo obbligatorio";

                string resultLabel = null;
                // IsValid is set by whichever check fails, independent of the column requested, so
                // it describes the whole record after any query.
                if ((IdPrenotazioneDettaglio == 0))
                {
                    IsValid = false;
                    if (columnName == "IdPrenotazioneDettaglio")
                        resultLabel = messaggio;
                }
                // Conto is a byte, so 0 is both its unset default and the value rejected here;
                // accepted numbers run from 1 to 255.
                if ((Conto == 0))
                {
                    IsValid = false;
                    if (columnName == "Conto")
                        resultLabel = messaggio;
                }
				// Null or empty Addebito fails; whitespace passes.
				if (string.IsNullOrEmpty(Addebito))
					{
						IsValid = false;
						if (columnName == "Addebito")
							resultLabel = messaggio;
					}

                return resultLabel;
            }
        }
    }
}
