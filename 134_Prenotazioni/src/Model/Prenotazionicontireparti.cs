/*
 * Links one account record to one department by their ids, with change notification on each
 * property and an IDataErrorInfo indexer that requires both ids to be non-zero.
 */
using Libreria;
using System;
using System.Data.Common;
using System.ComponentModel;

namespace Prenotazioni.Model
{
	///	<summary>
	/// Classe Prenotazionicontireparti.
	///	</summary>
    [Serializable()]
    public partial class Prenotazionicontireparti : ZENRELORModel, System.ComponentModel.IDataErrorInfo
    {
        #region Variabili


        private int id;
        private int idprenotazioniconti;
        private int idreparto;
        #endregion

        #region GetterSetter
        /// <summary>
        /// Proprietà Id
        /// </summary>
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        /// <summary>
        /// Proprietà IdPrenotazioniConti
        /// </summary>
        public int IdPrenotazioniConti
        {
            get { return idprenotazioniconti; }
            set { idprenotazioniconti = value; OnPropertyChanged("IdPrenotazioniConti"); }
        }

        /// <summary>
        /// Proprietà IdReparto
        /// </summary>
        public int IdReparto
        {
            get { return idreparto; }
            set { idreparto = value; OnPropertyChanged("IdReparto"); }
        }

        /// <summary>
        /// Always null; only the indexer reports problems.
        /// </summary>
        public string Error { get { return null; } }
        public string this[string columnName]
        {
            get
            {

                // Reset on every query. Example: with IdPrenotazioniConti 5 and IdReparto 0,
                // asking for "IdPrenotazioniConti" returns null yet IsValid ends false, while
                // asking for "IdReparto" returns the message.
                IsValid = true;

                string messaggio = "Campo obbligatorio";

                string resultLabel = null;
                if ((IdPrenotazioniConti == 0))
                {
                    IsValid = false;
                    if (columnName == "IdPrenotazioniConti")
                        resultLabel = messaggio;
                }
                if ((IdReparto == 0))
                {
                    IsValid = false;
                    if (columnName == "IdReparto")
                        resultLabel = messaggio;
                }

                return resultLabel;
            }
        }
        #endregion
    }
}
