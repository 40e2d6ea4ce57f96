/*
 * Holds a stairwell of a company: a text code, a description and an optional count of units. Each
 * setter raises change notification. The IDataErrorInfo indexer requires a non-zero company id and
 * non-empty code and description, and it recomputes the inherited IsValid flag from all three on
 * each call.
 */
using System.ComponentModel;

namespace Condomini.Model
{
    public class Condominiscale : Libreria.ZENRELORModel, IDataErrorInfo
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
        /// Unlike the numeric Codice of the fee type, this is a string. The indexer treats null and
        /// "" as missing.
        /// </summary>
        private string codice;
        [Libreria.LunghezzaMax(10)]
        public string Codice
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
        /// Nullable and not validated; a stairwell may leave the unit count blank.
        /// </summary>
        private int? numeroimmobili;
        public int? NumeroImmobili
        {
            get { return this.numeroimmobili; }
            set
            {
                this.numeroimmobili = value;
                base.OnPropertyChanged("NumeroImmobili");
            }
        }


        #region IDataErrorInfo

        public string Error
        {
            get { return null; }
        }

        /// <summary>
        /// IsValid is set to true and then cleared by any failing check, so it reflects all three
        /// fields whatever columnName is. The message is returned only for the requested failing
        /// column.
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

                if (string.IsNullOrEmpty(Codice))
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
