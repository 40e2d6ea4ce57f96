/*
 * Bindable fee row where every setter notifies through OnPropertyChanged, and IDataErrorInfo
 * reports validation to WPF bindings. Only Decorrenza is checked: a row is invalid until that date
 * is set.
 */
using Libreria;
using Microsoft.Data.SqlClient;
using System;
using System.ComponentModel;


namespace ClientiInterno.Model
{
    /// <summary>
    /// Row model for a product fee with bridator start date, amount, discount and quantity. The indexer
    /// below drives WPF validation through IDataErrorInfo.
    /// </summary>
    public class Prodotticanoni : ZENRELORModel, IDataErrorInfo, ICloneable
    {
        #region PROPRIETA'

        private int id;
        public int Id { get => id; set { id = value; OnPropertyChanged("Id"); } }

        private int idprodottiinterno;
        public int IdProdottiInterno { get => idprodottiinterno; set { idprodottiinterno = value; OnPropertyChanged("IdProdottiInterno"); } }

        private DateTime decorrenza;
        public DateTime Decorrenza { get => decorrenza; set { decorrenza = value; OnPropertyChanged("Decorrenza"); } }

        private decimal? importo = null;
        /// <summary>
        /// The CifreIntere and CifreDecimali attributes come from Libreria; the indexer below does
        /// not read them.
        /// </summary>
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? Importo { get => importo; set { importo = value; OnPropertyChanged("Importo"); } }

        private string statofatturazione;

        [LunghezzaMax(1)]
        public string StatoFatturazione { get => statofatturazione; set { statofatturazione = value; OnPropertyChanged("StatoFatturazione"); } }

        private decimal? sconto = null;
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? Sconto { get => sconto; set { sconto = value; OnPropertyChanged("Sconto"); } }

        private int? quantita = null;

        public int? Quantita { get => quantita; set { quantita = value; OnPropertyChanged("Quantita"); } }
        #endregion

        #region GESTIONE ERRORI

        #region IDataErrorInfo Members

        public string Error
        {
            // Always null, so no object-level error is reported; all messages come from the
            // indexer.
            get { return null; }
        }
        /// <summary>
        /// Each call first resets the inherited IsValid to true, then recomputes it from Decorrenza
        /// alone. For example, if WPF asks for "Importo" while Decorrenza is unset, the result is
        /// null but IsValid is still false.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                string risultato = null;

                // Indichiamo che la validazione e' andata a buon fine
                IsValid = true;

                string msgCampoObbligatorio = "Campo obbligatorio";


                // default(DateTime) is DateTime.MinValue, which a never-assigned Decorrenza holds.
                if (Decorrenza == default(DateTime)) // Decorrenza OBBLIGATORIO
                {
                    IsValid = false;

                    // The message is returned only for the Decorrenza column, so other bound
                    // fields show no error.
                    if (columnName == "Decorrenza") risultato = msgCampoObbligatorio;
                }
                return risultato;
            }
        }

        #endregion

        #endregion GESTIONE ERRORI
    }
}
