/*
 * Bindable model of an attachment record: each setter stores its field and raises a change
 * notification, and the IDataErrorInfo indexer checks required fields. On every lookup it
 * recomputes IsValid from three rules, Provenienza and FileAllegato not null or empty and
 * IdProvenienza not 0, but returns the message only for the column asked about.
 */
using Libreria;
using System.ComponentModel;
using static Libreria.GestioneDB;

namespace Articoli.Model
{
    public class Documentiallegati : ZENRELORModel, IDataErrorInfo
    {
        #region declarations

        private int id;
        private string provenienza;
        private int idprovenienza;
        private string fileallegato;
        private string nomefile;

        #endregion
        #region Overrides

        /// <summary>
        /// No object-level error is given; checks run per column through the indexer.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        public string this[string columnName]
        {
            get
            {
                // Reset before the checks, so IsValid ends up reflecting all three rules on any
                // lookup. Example: asking for NomeFile while Provenienza is empty returns null yet
                // leaves IsValid false.
                IsValid = true;
                string errorMessageKey = "Campo obbligatorio";
                string output = null;

                if (string.IsNullOrEmpty(Provenienza))
                {
                    IsValid = false;
                    if (columnName == "Provenienza") output = errorMessageKey;
                }
                // IdProvenienza is an int, so 0 is its unset value and counts as missing.
                if (IdProvenienza == 0)
                {
                    IsValid = false;
                    if (columnName == "IdProvenienza") output = errorMessageKey;
                }
                if (string.IsNullOrEmpty(FileAllegato))
                {
                    IsValid = false;
                    if (columnName == "FileAllegato") output = errorMessageKey;
                }

                return output;
            }
        }
        #endregion
        #region Metodi
        #endregion
        #region Properties

        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        [LunghezzaMax(10)]
        public string Provenienza
        {
            get { return provenienza; }
            set
            {
                provenienza = value;
                OnPropertyChanged("Provenienza");
            }
        }

        public int IdProvenienza
        {
            get { return idprovenienza; }
            set
            {
                idprovenienza = value;
                OnPropertyChanged("IdProvenienza");
            }
        }

        [LunghezzaMax(999)]
        public string FileAllegato
        {
            get { return fileallegato; }
            set
            {
                fileallegato = value;
                OnPropertyChanged("FileAllegato");
            }
        }

        /// <summary>
        /// NomeFile has no rule in the indexer, so an empty name never affects validity.
        /// </summary>
        [LunghezzaMax(20)]
        public string NomeFile
        {
            get { return nomefile; }
            set
            {
                nomefile = value;
                OnPropertyChanged("NomeFile");
            }
        }
        #endregion
    }
}
