/*
 * Records meals for a booking detail on one date: breakfast, lunch, dinner and cestino flags plus
 * a whole-period flag. Properties store and notify by name. The lunch and cestino setters stop
 * those two flags from both being true. Validation requires only the date.
 */
using Libreria;
using System;
using System.Data.Common;
using System.ComponentModel;

namespace Prenotazioni.Model
{
    ///	<summary>
	/// Classe Prenotazionipasti.
	///	</summary>
    [Serializable()]
    public partial class Prenotazionipasti : ZENRELORModel, System.ComponentModel.IDataErrorInfo
    {
        #region Variabili


        private int id;
        /// <summary>
        /// Nullable here, unlike in the other charge records, and not checked by the indexer.
        /// </summary>
        private int? idprenotazionidettaglio;
        private DateTime data;
        private bool? swbreakfast;
        private bool? swlunch;
        private bool? swdinner;
        private bool? swcestino;
        /// <summary>
        /// The only non-nullable flag: its unset value is false, not null.
        /// </summary>
        private bool swinteroperiodo;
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
        /// Proprietà IdPrenotazioniDettaglio
        /// </summary>
        public int? IdPrenotazioniDettaglio
        {
            get { return idprenotazionidettaglio; }
            set { idprenotazionidettaglio = value; OnPropertyChanged("IdPrenotazioniDettaglio"); }
        }

        /// <summary>
        /// Proprietà Data
        /// </summary>
        public DateTime Data
        {
            get { return data; }
            set { data = value; OnPropertyChanged("Data"); }
        }

        /// <summary>
        /// Proprietà swBreakFast
        /// </summary>
        public bool? swBreakFast
        {
            get { return swbreakfast; }
            set { swbreakfast = value; OnPropertyChanged("swBreakFast"); }
        }

        /// <summary>
        /// Proprietà swLunch
        /// </summary>
        public bool? swLunch
        {
            get { return swlunch; }
            // Turning lunch on clears swCestino through its setter; setting lunch to false or null
            // leaves swCestino alone. The cleared flag is assigned false, so the other setter's
            // test fails and the pair does not recurse.
            set { swlunch = value; if (swlunch == true && swCestino == true) swCestino = false; OnPropertyChanged("swLunch"); }
        }

        /// <summary>
        /// Proprietà swDinner
        /// </summary>
        public bool? swDinner
        {
            get { return swdinner; }
            set { swdinner = value; OnPropertyChanged("swDinner"); }
        }

        /// <summary>
        /// Proprietà swCestino
        /// </summary>
        public bool? swCestino
        {
            get { return swcestino; }
            // Example: with swLunch true, assigning swCestino true stores it, then sets swLunch
            // false, which raises "swLunch" before "swCestino" is raised.
            set { swcestino = value; if (swcestino == true && swLunch==true) swLunch = false;  OnPropertyChanged("swCestino"); }
        }

        /// <summary>
        /// Proprietà swInteroPeriodo
        /// </summary>
        public bool swInteroPeriodo
        {
            get { return swinteroperiodo; }
            set { swinteroperiodo = value; OnPropertyChanged("swInteroPeriodo"); }
        }
        #endregion
        public string Error { get { return null; } }
        public string this[string columnName]
        {
            get
            {

                IsValid = true;

                string messaggio = "Campo obbligatorio";

                string resultLabel = null;
                // An unset DateTime holds DateTime.MinValue, so that is the only date rejected.
                if ((Data == DateTime.MinValue))
                {
                    IsValid = false;
                    if (columnName == "Data")
                        resultLabel = messaggio;
                }

                return resultLabel;
            }
        }
	}
}
