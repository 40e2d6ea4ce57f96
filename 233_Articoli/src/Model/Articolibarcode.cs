/*
 * Editable barcode row tied to an article: each property setter raises OnPropertyChanged with its
 * own name, and the IDataErrorInfo indexer checks IdArticolo, TipoBarCode and BarCode on every
 * lookup. Because the constructor presets TipoBarCode, a fresh instance fails validation only on
 * IdArticolo and BarCode. IsValid, inherited from ZENRELORModel, is shared by all lookups.
 */
using System;

using Libreria;

namespace Articoli.Model
{
    public class Articolibarcode : ZENRELORModel,System.ComponentModel.IDataErrorInfo
    {
        #region campi

        private int id;
        private int idarticolo;
        private string tipobarcode;
        private string barcode;
        private int? idarticoliunitamisure;
        private string um;

        #endregion campi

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
        /// <summary>
        /// TipoBarCode carries LunghezzaMax(2) and BarCode LunghezzaMax(20); the indexer checks
        /// only that they are non-empty, not their length.
        /// </summary>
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
        /// Optional link to an article unit-of-measure row; null is allowed and the indexer does
        /// not check it.
        /// </summary>
        public int? IdArticoliUnitaMisure
        {
            get { return idarticoliunitamisure; }
            set
            {
                idarticoliunitamisure = value;
                OnPropertyChanged("IdArticoliUnitaMisure");
            }
        }
        
        /// <summary>
        /// UM is text held beside IdArticoliUnitaMisure; nothing here keeps the two in step or
        /// validates it.
        /// </summary>
        public string UM { 
            get { return um; }
            set { um = value;
            OnPropertyChanged("UM");
        }
        }
        #endregion Proprietà

        #region costruttori
        /// <summary>
        /// New barcodes default to type "13", so TipoBarCode passes bridator required check until a user
        /// clears it.
        /// </summary>
        public Articolibarcode()
        {
            this.TipoBarCode = "13";
        }
        #endregion costruttori

        #region IDataErrorInfo Members

        /// <summary>
        /// Error always returns null, so only the per-column messages from the indexer are
        /// reported.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        public string this[string columnName]
        {
            get
            {
                // Reset first: IsValid is rewritten on every lookup, and the last column queried
                // decides bridator final value.
                IsValid = true;
                const string required = "Campo obbligatorio";
                string retval = null;

                // All three checks run whichever column is asked for, so IsValid turns false when
                // any field is missing, while a message comes back only for the queried column;
                // e.g. IdArticolo 0 with BarCode filled, queried as "BarCode", returns null but
                // leaves IsValid false.
                if (this.IdArticolo == 0)
                {
                    IsValid = false;
                        if (columnName == "IdArticolo") retval = required;
                }
                if (String.IsNullOrEmpty(this.TipoBarCode))
                {
                    IsValid = false;
                    if (columnName == "TipoBarCode") retval = required;
                }
                if (String.IsNullOrEmpty(this.BarCode))
                {
                    IsValid = false;
                    if (columnName == "BarCode") retval = required;
                }

                return retval;
            }
        }

        #endregion
    }
}
