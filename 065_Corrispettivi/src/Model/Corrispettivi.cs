/*
 * Models one Corrispettivi entry with an activity, a register number, a date, a VAT code and an
 * optional amount, and validates it through IDataErrorInfo for a data-binding layer. Each setter
 * stores its backing field and then calls the inherited OnPropertyChanged with the property name.
 * The indexer checks every required field on each call, sets the inherited IsValid flag for the
 * whole object and returns a message only for the column asked about.
 */
using System;
using System.ComponentModel;
using Libreria;

namespace Corrispettivi.Model
{
    /// <summary>
    /// Model Corrispettivi
    /// </summary>
    public class Corrispettivi : Libreria.ZENRELORModel, IDataErrorInfo
    {        
        #region Variabili

        /// <summary>
        /// Backing fields for the properties below; assigning them directly skips the change
        /// notification.
        /// </summary>
        private int id;
        private int idattivita;
        private int sezionale;
        private DateTime datacorrispettivi;
        private string codiceiva;
        private decimal? importocorrispettivo;

        #endregion

        #region Costruttori        

        /// <summary>
        /// Costruttore predefinito
        /// </summary>
        public Corrispettivi()
        {
        }

        #endregion

        #region Proprietà

        public int Id
        {
            get
            {
                return id;
            }

            set
            {
                id = value;
                // The literal must stay equal to the property name, so a rename must update the
                // string too.
                OnPropertyChanged("Id");
            }
        }

        public int IdAttivita
        {
            get
            {
                return idattivita;
            }

            set
            {
                idattivita = value;
                OnPropertyChanged("IdAttivita");
            }
        }

        [CifreIntere(2)]
        public int Sezionale
        {
            get
            {
                return sezionale;
            }

            set
            {
                sezionale = value;
                OnPropertyChanged("Sezionale");
            }
        }

        public DateTime DataCorrispettivi
        {
            get
            {
                return datacorrispettivi;
            }

            set
            {
                datacorrispettivi = value;
                OnPropertyChanged("DataCorrispettivi");
            }
        }

        [LunghezzaMax(10)]
        public string CodiceIva
        {
            get
            {
                return codiceiva;
            }

            set
            {
                codiceiva = value;
                OnPropertyChanged("CodiceIva");
            }
        }

        [CifreIntere(8), CifreDecimali(2)]
        public decimal? ImportoCorrispettivo
        {
            get
            {
                return importocorrispettivo;
            }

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

        public string this[string columnName]
        {
            get
            {
                // Reset first, then any failed check clears it, so IsValid reflects all four
                // required fields whatever column is asked: with IdAttivita 5 and Sezionale 0,
                // asking for IdAttivita returns null yet leaves IsValid false.
                IsValid = true;                
                string? error = null;
                var EROBBLIGATORIO = "Campo obbligatorio";

                if (this.IdAttivita == 0)
                {
                    IsValid = false;
                    if (columnName == "IdAttivita") error = EROBBLIGATORIO;
                }

                if (this.Sezionale == 0)
                {
                    IsValid = false;
                    if (columnName == "Sezionale") error = EROBBLIGATORIO;
                }

                // DateTime.MinValue is the default of an unset date, so it counts as missing.
                if (this.DataCorrispettivi == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == "DataCorrispettivi") error = EROBBLIGATORIO;
                }

                // ImportoCorrispettivo is never checked, so a null or zero amount still passes.
                if (string.IsNullOrEmpty(this.CodiceIva))
                {
                    IsValid = false;
                    if (columnName == "CodiceIva") error = EROBBLIGATORIO;
                }
                
                return error;
            }
        }
        #endregion
    }
}
