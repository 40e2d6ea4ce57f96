/*
 * Bindable entry with an activity id, Sezionale, date, VAT code and optional amount; each setter
 * stores the value and calls OnPropertyChanged with its property name. Validation goes through
 * IDataErrorInfo. The indexer checks the four required fields on every call and sets the inherited
 * IsValid for the whole object. It returns a message only for the column asked about.
 */
using Libreria;
using System;
using System.ComponentModel;

namespace Venditabanco.Model
{
    public class Corrispettivi : ZENRELORModel, IDataErrorInfo
    {
        int id;
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        int idattivita;
        public int IdAttivita
        {
            get { return idattivita; }
            set
            {
                idattivita = value;
                OnPropertyChanged("IdAttivita");
            }
        }

        int sezionale;
        [CifreIntere(2)]
        public int Sezionale
        {
            get { return sezionale; }
            set
            {
                sezionale = value;
                OnPropertyChanged("Sezionale");
            }
        }

        DateTime datacorrispettivi;
        public DateTime DataCorrispettivi
        {
            get { return datacorrispettivi; }
            set
            {
                datacorrispettivi = value;
                OnPropertyChanged("DataCorrispettivi");
            }
        }

        string codiceiva;
        [LunghezzaMax(10)]
        public string CodiceIva
        {
            get { return codiceiva; }
            set
            {
                codiceiva = value;
                OnPropertyChanged("CodiceIva");
            }
        }

        /// <summary>
        /// The amount is nullable and the indexer never checks it, so an entry with no amount still
        /// passes validation.
        /// </summary>
        decimal? importocorrispettivo;
        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal? ImportoCorrispettivo
        {
            get { return importocorrispettivo; }
            set
            {
                importocorrispettivo = value;
                OnPropertyChanged("ImportoCorrispettivo");
            }
        }

        /// <summary>
        /// Always null, so no object-level error is reported; every message comes from the indexer.
        /// </summary>
        public string Error
        {
            get
            {
                return null;
            }
        }
        /// <summary>
        /// IsValid is reset to true and then cleared by any failing field, whatever columnName is.
        /// For example, with IdAttivita 0 and CodiceIva set, asking for CodiceIva returns null yet
        /// leaves IsValid false.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                //Stringa da restituire in caso di errore
                string msgErrore = "Campo obbligatorio";

                //Stringa da restituire in caso di esito corretto
                string ammesso = null;

                if (this.IdAttivita == 0)
                {
                    IsValid = false;
                    if (columnName == "IdAttivita")
                        ammesso = msgErrore;
                }

                if (this.Sezionale == 0)
                {
                    IsValid = false;
                    if (columnName == "Sezionale")
                        ammesso = msgErrore;
                }

                // A DateTime that was never assigned keeps its default, DateTime.MinValue, which
                // is how a missing date is detected.
                if (this.DataCorrispettivi == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == "DataCorrispettivi")
                        ammesso = msgErrore;
                }

                // Both null and the empty string count as missing.
                if (string.IsNullOrEmpty(this.CodiceIva))
                {
                    IsValid = false;
                    if (columnName == "CodiceIva")
                        ammesso = msgErrore;
                }
                return ammesso;
            }
        }
    }
}
