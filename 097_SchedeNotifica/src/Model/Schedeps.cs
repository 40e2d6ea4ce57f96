/*
 * Holds one registration-form row with change notification and IDataErrorInfo validation. Each
 * setter stores the value and calls the base OnPropertyChanged with the property name. The indexer
 * recomputes IsValid from Data and Progressivo on each call and returns a message only for the
 * column asked about. Componente holds the linked component object next to the nullable
 * IdPrenotazioniComponenti, and nothing here keeps the two in step.
 */
using Libreria;
using System;
using System.ComponentModel;

namespace SchedeNotifica.Model
{
    public class Schedeps : Libreria.ZENRELORModel, IDataErrorInfo
    {
        Int32 id;
        DateTime data;  
        Int32 progressivo;
        /// <summary>
        /// Nullable and not validated, so a row with no component id can still be valid.
        /// </summary>
        Int32? idprenotazionicomponenti;
        Int32 idstrutturaricettiva;
        /// <summary>
        /// Nullable and not checked by the indexer.
        /// </summary>
        Int32? tipoalloggiato;
        Prenotazionicomponenti componente;

        public Int32 Id
        {
            get { return id; }
            set
            {
                id = value;
                base.OnPropertyChanged("Id");
            }
        } 
        public DateTime Data
        {
            get { return data; }
            set
            {
                data = value;
                base.OnPropertyChanged("Data");
            }
        } 
        public Int32 Progressivo
        {
            get { return progressivo; }
            set
            {
                progressivo = value;
                base.OnPropertyChanged("Progressivo");
            }
        }
        public Int32? IdPrenotazioniComponenti
        {
            get { return idprenotazionicomponenti; }
            set
            {
                idprenotazionicomponenti = value;
                base.OnPropertyChanged("IdPrenotazioniComponenti");
            }
        }  
        public Int32 IdStrutturaRicettiva
        {
            get { return idstrutturaricettiva; }
            set
            {
                idstrutturaricettiva = value;
                base.OnPropertyChanged("IdStrutturaRicettiva");
            }
        } 

        public Int32? TipoAlloggiato
        {
            get { return tipoalloggiato; }
            set
            {
                tipoalloggiato = value;
                base.OnPropertyChanged("TipoAlloggiato");
            }
        }

        #region Implement IDataErrorInfo
        #region IDataErrorInfo Members
        /// <summary>
        /// Always null; errors are reported per column only.
        /// </summary>
        public string Error
        { get { return null; } }

        public string this[string columnName]
        {
            get
            {
                // Starts true on each call and is cleared by either failing check, so it reflects
                // the record only as of the latest indexer call.
                IsValid = true;
                string obbligatorio = "Campo obbligatorio";
                string errore = null;
                // An unassigned Data is default(DateTime), which equals DateTime.MinValue, so it
                // is reported as required.
                if (Data == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == "Data")
                        errore = obbligatorio;
                }
                // Example: with Progressivo = 0 and Data set, asking for "Data" returns null but
                // IsValid ends false, while asking for "Progressivo" returns "Campo obbligatorio";
                // negative values pass.
                if (Progressivo== 0)
                {
                    IsValid = false;
                    if (columnName == "Progressivo")
                        errore = obbligatorio;
                }

                return errore;
            }
        }
        #endregion
        #endregion

        /// <summary>
        /// The setter does not update IdPrenotazioniComponenti, so the object and the id are
        /// assigned separately.
        /// </summary>
        public Prenotazionicomponenti Componente
        {
            get { return componente; }
            set
            {
                componente = value;
                base.OnPropertyChanged("Componente");
            }
        }
    }
}
