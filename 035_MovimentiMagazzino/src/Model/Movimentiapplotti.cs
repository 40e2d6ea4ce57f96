/*
 * Bindable batch row for one item line, keyed by IdMovimentiappArticolo, with an optional expiry
 * date, Lotto, Matricola and Quantita. Setters notify under the exact property name, keeping the
 * mixed casing of IdMovimentiappArticolo. IDataErrorInfo validation requires only a non-zero
 * IdMovimentiappArticolo, so the lot, serial, quantity and date may all be null.
 */
using Libreria;
using System;
using System.ComponentModel;

namespace MovimentiMagazzino.Model
{
    /// <summary>
    /// Batch or serial number split of one item line, with bridator own quantity and expiry date.
    /// </summary>
    public class Movimentiapplotti : ZENRELORModel, IDataErrorInfo
    {
        #region ColonneTabella
        private int id;
        /// <summary>
        /// 0 is the default for a new row and is what the indexer flags as missing.
        /// </summary>
        private int idmovimentiapparticolo;
        private Nullable<DateTime> datascadenza;
        private string lotto;
        private string matricola;
        /// <summary>
        /// Nullable; nothing here checks that the batch quantities add up to the item line's
        /// Quantita.
        /// </summary>
        private Nullable<decimal> quantita;

        public int Id
        {
            get
            { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        public int IdMovimentiappArticolo
        {
            get
            { return idmovimentiapparticolo; }
            set
            {
                idmovimentiapparticolo = value;
                OnPropertyChanged("IdMovimentiappArticolo");
            }
        }
        public Nullable<DateTime> DataScadenza
        {
            get
            { return datascadenza; }
            set
            {
                datascadenza = value;
                OnPropertyChanged("DataScadenza");
            }
        }

        [LunghezzaMax(20)]
        public string Lotto
        {
            get
            { return lotto; }
            set
            {
                lotto = value;
                OnPropertyChanged("Lotto");
            }
        }

        [LunghezzaMax(30)]
        public string Matricola
        {
            get
            { return matricola; }
            set
            {
                matricola = value;
                OnPropertyChanged("Matricola");
            }
        }

        [CifreIntere(7)]
        [CifreDecimali(5)]
        public Nullable<decimal> Quantita
        {
            get
            { return quantita; }
            set
            {
                quantita = value;
                OnPropertyChanged("Quantita");
            }
        }


        #endregion

        #region Errori
        /// <summary>
        /// Always null, so no object-level error is shown; only per-column messages are produced.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        public string this[string columnName]
        {
            get
            {
                // IsValid is set from the whole row on each call. Queries for other columns still
                // set or clear it, though only "IdMovimentiappArticolo" receives the message.
                IsValid = true;
                string mess = "Campo obbligatorio";
                string Result = null;
                if (IdMovimentiappArticolo == 0)
                {
                    IsValid = false;
                    if (columnName == "IdMovimentiappArticolo") Result = mess;
                }

                return Result;
            }
        }
        #endregion

    }
}
