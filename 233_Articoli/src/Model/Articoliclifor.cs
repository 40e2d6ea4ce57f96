/*
 * Editable per-customer article record holding a customer code, an optional barcode pair, delivery
 * days and a minimum lot; setters raise OnPropertyChanged and the IDataErrorInfo indexer validates
 * on every lookup. IdArticolo and IdCliente must be non-zero, TipoBarCode and BarCode must be
 * filled together, and at least one of the five optional values must be present. RagionprineVane
 * is a display value outside validation.
 */
using System;
using Libreria;
namespace Articoli.Model
{
    public class Articoliclifor : ZENRELORModel, System.ComponentModel.IDataErrorInfo
    {
        #region Campi

        private int id;
        private int idarticolo;
        private int idcliente;
        private string codicearticolo;
        private string tipobarcode;
        private string barcode;
        private byte? giorniconsegna;
        private int? lottominimoordinabile;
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


        public int IdArticolo
        {
            get { return idarticolo; }
            set
            {
                idarticolo = value;
                OnPropertyChanged("IdArticolo");
            }
        }

        public int IdCliente
        {
            get { return idcliente; }
            set
            {
                idcliente = value;
                OnPropertyChanged("IdCliente");
            }
        }

        [LunghezzaMax(20)]
        public string CodiceArticolo
        {
            get { return codicearticolo; }
            set
            {
                codicearticolo = value;
                OnPropertyChanged("CodiceArticolo");
            }
        }

        [LunghezzaMax(2)]
        public string TipoBarCode
        {
            get { return tipobarcode; }
            set
            {
                tipobarcode = value;
                OnPropertyChanged("TipoBarCode");
            }
        }

        [LunghezzaMax(20)]
        public string BarCode
        {
            get { return barcode; }
            set
            {
                barcode = value;
                OnPropertyChanged("BarCode");
            }
        }
        /// <summary>
        /// GiorniConsegna is a nullable byte, holding 0 to 255 or null; null counts as empty in the
        /// at-least-one-value rule below.
        /// </summary>
        [CifreIntere(2)]
        public byte? GiorniConsegna
        {
            get { return giorniconsegna; }
            set
            {
                giorniconsegna = value;
                OnPropertyChanged("GiorniConsegna");
            }
        }
        [CifreIntere(4)]
        public int? LottoMinimoOrdinabile
        {
            get { return lottominimoordinabile; }
            set
            {
                lottominimoordinabile = value;
                OnPropertyChanged("LottoMinimoOrdinabile");
            }
        }
        #endregion Proprietà

        #region IDataErrorInfo Members

        public string Error
        {
            get { return null; }
        }

        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                const string required = "Campo obbligatorio";
                string retval = null;

                // The id checks mark IsValid false for any queried column, but only a lookup of
                // the matching column gets the message.
                if (this.IdArticolo == 0)
                {
                    IsValid = false;
                    if (columnName == "IdArticolo") retval = required;
                }
                if (this.IdCliente == 0)
                {
                    IsValid = false;
                    if (columnName == "IdCliente") retval = required;
                }

                // The barcode pair checks touch IsValid only when the incomplete side is queried:
                // TipoBarCode "13" with empty BarCode returns "Codice a barre mancante" for
                // "BarCode", while a lookup of "IdCliente" leaves IsValid unaffected by this rule.
                if (!String.IsNullOrEmpty(this.TipoBarCode) && String.IsNullOrEmpty(this.BarCode))
                {
                    if (columnName == "BarCode")
                    {
                        IsValid = false;
                        retval = "Codice a barre mancante";
                    }
                }
                if (String.IsNullOrEmpty(this.TipoBarCode) && !String.IsNullOrEmpty(this.BarCode))
                {
                    if (columnName == "TipoBarCode")
                    {
                        IsValid = false;
                        retval = "Tipo codice a barre mancante";
                    }
                }
                // Runs last and overwrites retval, so when CodiceArticolo, TipoBarCode, BarCode,
                // GiorniConsegna and LottoMinimoOrdinabile are all empty every column, even
                // "IdArticolo", returns "Inserire almeno un valore".
                if (String.IsNullOrEmpty(this.CodiceArticolo) &&
                    String.IsNullOrEmpty(this.TipoBarCode) &&
                    String.IsNullOrEmpty(this.BarCode) &&
                    !this.GiorniConsegna.HasValue &&
                    !this.LottoMinimoOrdinabile.HasValue)
                {
                    IsValid = false;
                    retval = "Inserire almeno un valore";
                }

                return retval;
            }
        }
        #endregion

        #region proprietà di sola lettura

        /// <summary>
        /// Backing field for RagionprineVane, which the indexer never checks.
        /// </summary>
        private string ragionprinevane;

        public string RagionprineVane
        {
            get { return ragionprinevane; }
            set
            {
                ragionprinevane = value;
                OnPropertyChanged("RagionprineVane");
            }
        }

        #endregion proprietà di sola lettura
    }
}
