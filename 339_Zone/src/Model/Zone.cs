/*
 * Zone model bound to the list and the editing form, raising change notifications through its base
 * class and validating through IDataErrorInfo. The indexer treats Codice and Descrizione as
 * required and records the outcome in the inherited IsValid flag, which the view model reads to
 * enable saving.
 */
using System;
using System.ComponentModel;
using Libreria;


namespace Zone.Model
{
    public class Zone : Libreria.ZENRELORModel, IDataErrorInfo
    {
        private string codice;
        private string descrizione;

        [LunghezzaMax(10)]
        public string Codice
        {
            get { return codice; }
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }

        [LunghezzaMax(50)]
        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        #region IdataErrorInfor


        /// <summary>
        /// No object-level error is reported; messages come only per column.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        /// <summary>
        /// Each call sets IsValid to true and clears it only if the named column is empty, so
        /// IsValid reflects only the column checked last; any other column name yields null and
        /// leaves IsValid true.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string ris1 = "Campo obbligatorio";
                string ris = null;
                switch (columnName)
                {
                    case "Codice":
                        if (String.IsNullOrEmpty(this.Codice))
                            ris = ris1;
                        break;
                    case "Descrizione":
                        if (String.IsNullOrEmpty(this.Descrizione))
                            ris = ris1;
                        break;
                }

                if (ris != null) IsValid = false;
                return ris;
            }
        }
        #endregion

    }
}
