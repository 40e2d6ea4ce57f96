/*
 * Canali is a channel with a description and a type. Its setters notify, and its IDataErrorInfo
 * indexer requires both strings to be non-empty, setting IsValid for the whole record on each
 * query and returning the message only for the asked column.
 */
using Libreria;
using System.ComponentModel;

namespace RiassuntoGiornaliero.Model
{
    public class Canali : ZENRELORModel, System.ComponentModel.IDataErrorInfo
    {
        private int id;
        private string descrizione;
        private string tipo;

        public int Id
        {
            get { return this.id; }
            set { this.id = value; OnPropertyChanged("Id"); }
        }

        [LunghezzaMax(50)]
        public string Descrizione
        {
            get { return this.descrizione; }
            set { this.descrizione = value; OnPropertyChanged("Descrizione"); }
        }

        /// <summary>
        /// LunghezzaMax(1) is only declared here; the indexer checks presence, not length.
        /// </summary>
        [LunghezzaMax(1)]
        public string Tipo
        {
            get { return this.tipo; }
            set { this.tipo = value; OnPropertyChanged("Tipo"); }
        }

        public string Error
        {
            get
            {
                return null;
            }
        }

        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string msg = "Campo obbligatorio";
                string res = null;
                // IsNullOrEmpty accepts whitespace, so a Descrizione of a single space passes.
                if (string.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == nameof(Descrizione)) res = msg;
                }
                if (string.IsNullOrEmpty(Tipo))
                {
                    IsValid = false;
                    if (columnName == nameof(Tipo)) res = msg;
                }
                return res;
            }
        }


    }
}
