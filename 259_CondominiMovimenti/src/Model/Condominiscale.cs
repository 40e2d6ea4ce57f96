/*
 * Holds one stairway record of a condominium and reports missing required fields to WPF through
 * IDataErrorInfo. Each call of the indexer re-checks IdAzienda, Codice and Descrizione and sets
 * the inherited IsValid from all of them. The message it returns concerns only the column that was
 * asked about. So a form can show a per-field error while IsValid tells whether the whole record
 * can be saved.
 */
using System.ComponentModel;
using Libreria;

namespace CondominiMovimenti.Model
{
    public class Condominiscale : ZENRELORModel, IDataErrorInfo
    {
        private int id;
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
        /// <summary>
        /// Zero here means no condominium is set, and the indexer treats it as missing.
        /// </summary>
        private short idazienda;
        public short IdAzienda
        {
            get
            {
                return idazienda;
            }
            set
            {
                idazienda = value;

                OnPropertyChanged("IdAzienda");
            }
        }
        private string codice;
        [LunghezzaMax(10)]
        public string Codice
        {
            get
            {
                return codice;
            }
            set
            {
                codice = value;

                OnPropertyChanged("Codice");
            }
        }
        private string descrizione;
        [LunghezzaMax(30)]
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
        /// <summary>
        /// Nullable and not checked by the indexer, so a record with no count is still valid.
        /// </summary>
        private int? numeroimmobili;
        public int? NumeroImmobili
        {
            get
            {
                return numeroimmobili;
            }
            set
            {
                numeroimmobili = value;

                OnPropertyChanged("NumeroImmobili");
            }
        }
        /// <summary>
        /// Always null: there is no record-level error text, and every message comes from the
        /// per-column indexer.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        public string this[string columnName]
        {
            get
            {
                // IsValid is first reset to true and then cleared by any failing check, so after
                // each call it reflects all three fields. For example, IdAzienda 3, Codice "A" and
                // an empty Descrizione give IsValid false even when the column asked for is
                // "Codice".
                this.IsValid = true;

                // The same text is used for every required field; only the column that matches the
                // failing check receives it.
                string errorMessage = "Campo obbligatorio";
                string msg = null;

                if (this.IdAzienda == 0)
                {
                    this.IsValid = false;

                    if (columnName == "IdAzienda")
                        msg = errorMessage;
                }

                // IsNullOrEmpty treats an empty string like null, but a string of spaces passes.
                if (string.IsNullOrEmpty(this.Codice))
                {
                    this.IsValid = false;

                    if (columnName == "Codice")
                        msg = errorMessage;
                }

                if (string.IsNullOrEmpty(this.Descrizione))
                {
                    this.IsValid = false;

                    if (columnName == "Descrizione")
                        msg = errorMessage;
                }

                // Null tells WPF the asked column has no error. This is also returned for columns
                // that are not checked here, such as NumeroImmobili.
                return msg;
            }
        }
    }
}
