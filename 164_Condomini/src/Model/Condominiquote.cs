/*
 * Holds a fee type that belongs to a company: a numeric code, a description and a TipoRata text.
 * Each setter raises change notification. The IDataErrorInfo indexer requires a company id, a code
 * and a description, and it recomputes the inherited IsValid flag from all three on each call.
 */
using System.ComponentModel;

namespace Condomini.Model
{
    public class Condominiquote : Libreria.ZENRELORModel, IDataErrorInfo
    {
        private int id;
        public int Id
        {
            get { return this.id; }
            set
            {
                this.id = value;
                base.OnPropertyChanged("Id");
            }
        }

        private short idazienda;
        public short IdAzienda
        {
            get { return this.idazienda; }
            set
            {
                this.idazienda = value;
                base.OnPropertyChanged("IdAzienda");
            }
        }

        /// <summary>
        /// Codice is a short, and 0 counts as missing, so 0 can never be used as a valid code.
        /// </summary>
        private short codice;
        [Libreria.CifreIntere(2)]
        public short Codice
        {
            get { return this.codice; }
            set
            {
                this.codice = value;
                base.OnPropertyChanged("Codice");
            }
        }


        private string descrizione;
        [Libreria.LunghezzaMax(30)]
        public string Descrizione
        {
            get { return this.descrizione; }
            set
            {
                this.descrizione = value;
                base.OnPropertyChanged("Descrizione");
            }
        }

        /// <summary>
        /// Free text with no length attribute and no validation.
        /// </summary>
        private string tiporata;
        public string TipoRata
        {
            get { return this.tiporata; }
            set
            {
                this.tiporata = value;
                base.OnPropertyChanged("TipoRata");
            }
        }

        #region IDataErrorInfo

        public string Error
        {
            get { return null; }
        }

        /// <summary>
        /// IsValid reflects all three checks after every call, whichever column was requested.
        /// Example: Codice = 0 and Descrizione empty: "Codice" and "Descrizione" each get "Campo
        /// obbligatorio", and "IdAzienda" gets null if it is non-zero.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                base.IsValid = true;
                string msg = "Campo obbligatorio";
                string result = null;

                if (IdAzienda == 0)
                {
                    base.IsValid = false;
                    if (columnName == "IdAzienda") result = msg;
                }

                if (Codice == 0)
                {
                    base.IsValid = false;
                    if (columnName == "Codice") result = msg;
                }

                if (string.IsNullOrEmpty(Descrizione))
                {
                    base.IsValid = false;
                    if (columnName == "Descrizione") result = msg;
                }
                return result;
            }
        }


        #endregion IDataErrorInfo

    }
}
