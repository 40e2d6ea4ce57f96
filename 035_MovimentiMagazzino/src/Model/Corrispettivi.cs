/*
 * Bindable record that validates itself through IDataErrorInfo. Each setter stores its field and
 * raises OnPropertyChanged under the property's name. On every call, the indexer reruns all
 * required-field checks and recomputes IsValid for the whole object. It returns "Campo
 * obbligatorio" only when the column being asked about is one of the failing fields.
 */
using Libreria;
using System;
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;
using System.ComponentModel;

namespace MovimentiMagazzino.Model
{
    public class Corrispettivi : ZENRELORModel, IDataErrorInfo
    {
        private int id;

        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        private int idattivita;

        public int IdAttivita
        {
            get { return idattivita; }
            set { idattivita = value; OnPropertyChanged("IdAttivita"); }
        }

        private int sezionale;

        [CifreIntere(2)]
        public int Sezionale
        {
            get { return sezionale; }
            set { sezionale = value; OnPropertyChanged("Sezionale"); }
        }

        private DateTime datacorrispettivi;

        public DateTime DataCorrispettivi
        {
            get { return datacorrispettivi; }
            set { datacorrispettivi = value; OnPropertyChanged("DataCorrispettivi"); }
        }

        private string codiceiva;

        [LunghezzaMax(10)]
        public string CodiceIva
        {
            get { return codiceiva; }
            set { codiceiva = value; OnPropertyChanged("CodiceIva"); }
        }

        private decimal? importocorrispettivo;

        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal? ImportoCorrispettivo
        {
            get { return importocorrispettivo; }
            set { importocorrispettivo = value; OnPropertyChanged("ImportoCorrispettivo"); }
        }

        /// <summary>
        /// Always returns null, so no object-level error is reported and every message comes from
        /// the indexer.
        /// </summary>
        public string Error
        {
            get
            {
                return null;
            }
        }

        /// <summary>
        /// IsValid describes the whole record, not just columnName. For example, with IdAttivita 0
        /// and CodiceIva "22", asking for "CodiceIva" returns null while IsValid becomes false.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // IsValid is reset first so that a field which has since been corrected no longer
                // keeps the record marked invalid.
                IsValid = true;
                string message = "Campo obbligatorio";
                string result = null;
                if (IdAttivita == 0)
                {
                    IsValid = false;
                    if (columnName == "IdAttivita") result = message;
                }
                // A Sezionale of 0 counts as missing, while any nonzero value, negative included,
                // passes.
                if (Sezionale == 0)
                {
                    IsValid = false;
                    if (columnName == "Sezionale") result = message;
                }
                // DateTime.MinValue is the default of an unset DateTime field, so it is treated as
                // no date.
                if (DataCorrispettivi == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == "DataCorrispettivi") result = message;
                }
                // Null or empty text fails this check, but whitespace passes.
                if (string.IsNullOrEmpty(CodiceIva))
                {
                    IsValid = false;
                    if (columnName == "CodiceIva") result = message;
                }
                // ImportoCorrispettivo is never checked, so a null or zero amount does not affect
                // IsValid.
                return result;
            }
        }
    }
}
