/*
 * Editable row assigning an IdRaggruppamentoTaglie to an article, with Codice and Descrizione
 * text; setters raise OnPropertyChanged and the IDataErrorInfo indexer requires only
 * IdRaggruppamentoTaglie to be non-zero.
 */
using Libreria;
namespace Articoli.Model
{
    public class Articolitaglie : ZENRELORModel, System.ComponentModel.IDataErrorInfo
    {
        #region Campi

        private int id;
        private int idarticolo;
        private int idraggruppamentotaglie;
        private string codice;
        private string descrizione;

        #endregion Campi

        #region Proprietà

        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }


        /// <summary>
        /// IdArticolo is not validated here, unlike in Articolibarcode, so 0 passes.
        /// </summary>
        public int IdArticolo
        {
            get { return idarticolo; }
            set
            {
                idarticolo = value;
                OnPropertyChanged("IdArticolo");
            }
        }

        public int IdRaggruppamentoTaglie
        {
            get { return idraggruppamentotaglie; }
            set
            {
                idraggruppamentotaglie = value;
                OnPropertyChanged("IdRaggruppamentoTaglie");
            }
        }

        public string Codice
        {
            get { return codice; }
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }
        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        #endregion Proprietà

        #region IDataErrorInfo Members

        /// <summary>
        /// Error is always null, leaving all reporting to the indexer.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        public string this[string columnName]
        {
            get
            {
                // IsValid depends solely on IdRaggruppamentoTaglie: a 0 there makes it false for
                // every queried column, but the message comes back only for that column's own
                // lookup.
                IsValid = true;
                const string required = "Campo obbligatorio";
                string retval = null;

                if (this.IdRaggruppamentoTaglie == 0)
                {
                    IsValid = false;
                    if (columnName == "IdRaggruppamentoTaglie") retval = required;
                }

                return retval;
            }
        }

        #endregion

    }
}
