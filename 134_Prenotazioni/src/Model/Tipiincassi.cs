/*
 * Describes a payment type: a description, an optional TipoCBI code, the cedolino flag,
 * SottocontoContabile, a cash flag and a PagamentoRegistratoreCassa code. Properties store their
 * value and raise a change notification by name. The IDataErrorInfo indexer treats Descrizione as
 * the only required field.
 */
using Libreria;
using System;
using System.Data.Common;
using System.ComponentModel;


namespace Prenotazioni.Model
{
    ///	<summary>
    /// Classe Tipiincassi.
    ///	</summary>
    [Serializable()]
    public partial class Tipiincassi : ZENRELORModel, System.ComponentModel.IDataErrorInfo
    {
        #region Variabili


        /// <summary>
        /// Unlike the other model classes here, Id is nullable, so an unset key is null rather than
        /// 0.
        /// </summary>
        private int? id;
        private string descrizione;
        private byte? tipocbi;
        private bool? swcoordintecedolino;
        private int? sottocontocontabile;
        private bool? swcontanti;
        private int? pagamentoregistratorecassa;
        #endregion

        #region GetterSetter
        /// <summary>
        /// Proprietà Id
        /// </summary>
        public int? Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        /// <summary>
        /// Proprietà Descrizione
        /// </summary>
        [LunghezzaMax(40)]
        public string Descrizione
        {
            // LunghezzaMax(40) is a declaration only; this setter stores text of any length.
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }

        /// <summary>
        /// Proprietà TipoCBI
        /// </summary>
        public byte? TipoCBI
        {
            get { return tipocbi; }
            set { tipocbi = value; OnPropertyChanged("TipoCBI"); }
        }

        /// <summary>
        /// Proprietà swCoordinteCedolino
        /// </summary>
        public bool? swCoordinteCedolino
        {
            get { return swcoordintecedolino; }
            set { swcoordintecedolino = value; OnPropertyChanged("swCoordinteCedolino"); }
        }

        /// <summary>
        /// Proprietà SottocontoContabile
        /// </summary>
        public int? SottocontoContabile
        {
            get { return sottocontocontabile; }
            set { sottocontocontabile = value; OnPropertyChanged("SottocontoContabile"); }
        }

        /// <summary>
        /// Proprietà swContanti
        /// </summary>
        public bool? swContanti
        {
            get { return swcontanti; }
            set { swcontanti = value; OnPropertyChanged("swContanti"); }
        }

        /// <summary>
        /// Proprietà PagamentoRegistratoreCassa
        /// </summary>
        public int? PagamentoRegistratoreCassa
        {
            get { return pagamentoregistratorecassa; }
            set { pagamentoregistratorecassa = value; OnPropertyChanged("PagamentoRegistratoreCassa"); }
        }
        #endregion

        /// <summary>
        /// Always null, so no record-level message is shown.
        /// </summary>
        public string Error { get { return null; } }
        public string this[string columnName]
        {
            get
            {

                // With Descrizione null or empty, every query clears IsValid, but only the query
                // for "Descrizione" returns the message; whitespace-only text passes. The nullable
                // fields are never checked.
                IsValid = true;

                string messaggio = "Campo obbligatorio";

                string resultLabel = null;
                if (string.IsNullOrEmpty(Descrizione))
                    {
                        IsValid = false;
                        if (columnName == "Descrizione")
                            resultLabel = messaggio;
                    }

                return resultLabel;
            }
        }
    }
}
