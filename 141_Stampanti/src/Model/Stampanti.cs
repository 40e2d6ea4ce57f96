/*
 * Holds one printer record (Id, Descrizione, NomeStampante), raising a change notification from
 * each setter and reporting through IDataErrorInfo which of the two text fields is still empty.
 */
using System.ComponentModel;

namespace Stampanti.Model
{
    public class Stampanti : Libreria.ZENRELORModel, IDataErrorInfo
    {
        /// <summary>
        /// Id 0 marks a printer not yet stored; StampantiVVM checks for it before deleting,
        /// managing roles and testing for duplicates.
        /// </summary>
        private int id;
        private string descrizione;
        private string nomestampante;

        public int Id
        {
            get
            {
                return id;
            }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        [Libreria.LunghezzaMax(30)]
        public string Descrizione
        {
            get
            {
                return descrizione;
            }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        [Libreria.LunghezzaMax(100)]
        public string NomeStampante
        {
            get
            {
                return nomestampante;
            }
            set
            {
                nomestampante = value;
                OnPropertyChanged("NomeStampante");
            }
        }

        /// <summary>
        /// Always null, so bound controls never get an object-level error, only the per-field ones
        /// from the indexer.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        public string this[string columnName]
        {
            get
            {
                // IsValid covers the whole record, not just columnName: with Descrizione empty and
                // NomeStampante set, this["NomeStampante"] returns null yet leaves IsValid false.
                IsValid = true;
                string err = "Campo obbligatorio";
                string res = null;
                if (string.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == "Descrizione") res = err;
                }
                if (string.IsNullOrEmpty(NomeStampante))
                {
                    IsValid = false;
                    if (columnName == "NomeStampante") res = err;
                }

                return res;
            }
        }
    }
}
