/*
 * Stores one row that ties a short IdSettore to an IdStruttura, a Tipo and a Conto number. Every
 * setter stores the value and calls the inherited OnPropertyChanged. Its IDataErrorInfo indexer
 * requires all four of these values: each must be non-zero or, for Tipo, non-empty. Each call
 * recomputes IsValid from all four rules.
 */
using System.ComponentModel;
using Libreria;

namespace LibreriaContabilita.Model
{
    public class Settoriattivitaconti:ZENRELORModel, IDataErrorInfo
    {
        #region Campi
        /// <summary>
        /// Fields without a modifier are private. None are nullable, yet tipo starts as null, and
        /// validation catches that with IsNullOrEmpty.
        /// </summary>
        int id;
        short idsettore;
        int idstruttura;
        string tipo;
        int conto;
        #endregion
        #region Proprietà
        /// <summary>
        /// Id is not validated, so 0 is allowed here.
        /// </summary>
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }
        /// <summary>
        /// A short, matching the short Id type in Settoriattivita.
        /// </summary>
        public short IdSettore
        {
            get { return idsettore; }
            set
            {
                idsettore = value;
                OnPropertyChanged(nameof(IdSettore));
            }
        }
        public int IdStruttura
        {
            get { return idstruttura; }
            set
            {
                idstruttura = value;
                OnPropertyChanged(nameof(IdStruttura));
            }
        }

        [LunghezzaMax(1)]
        public string Tipo
        {
            get { return tipo; }
            set
            {
                tipo = value;
                OnPropertyChanged(nameof(Tipo));
            }
        }
        /// <summary>
        /// Required: only 0 is rejected, so negative numbers pass.
        /// </summary>
        public int Conto
        {
            get { return conto; }
            set
            {
                conto = value;
                OnPropertyChanged(nameof(Conto));
            }
        }
        #endregion

        #region Proprietà di validazione
        public string Error
        {
            get
            {
                return null;
            }
        }
        /// <summary>
        /// Runs all four rules on each call. Each failure clears IsValid, but a message comes back
        /// only for the column named. For example, with Conto = 0, asking for "Tipo" returns null
        /// and IsValid is false.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string NonVuoto = "Campo obbligatorio";

                string result = null;
                if (IdSettore == 0)
                {
                    IsValid = false;
                    if (columnName == "IdSettore")
                        result = NonVuoto;
                }

                if (IdStruttura == 0)
                {
                    IsValid = false;
                    if (columnName == "IdStruttura")
                        result = NonVuoto;
                }

                // null and "" fail here, and " " passes; the length attribute is not checked.
                if (string.IsNullOrEmpty(Tipo))
                {
                    IsValid = false;
                    if (columnName == "Tipo")
                        result = NonVuoto;
                }

                if (Conto == 0)
                {
                    IsValid = false;
                    if (columnName == "Conto")
                        result = NonVuoto;
                }

                // Null when the requested column passes or is not one of the four checked names.
                return result;
            }
        }
        #endregion
    }
}
