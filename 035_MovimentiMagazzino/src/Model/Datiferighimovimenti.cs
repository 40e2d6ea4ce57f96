/*
 * Bindable record that ties an IdDatiFeDocumenti value to three nullable links:
 * IdMovimentiMagazzinoArticoli, IdCassaDettaglio and IdMovimentiParcellazione. Each setter stores
 * the value and notifies under the exact property name. Validation goes through IDataErrorInfo,
 * whose indexer WPF bindings query column by column. Each call recomputes the inherited IsValid
 * flag, and only IdDatiFeDocumenti is required.
 */
using Libreria;
using System;
using System.ComponentModel;

namespace MovimentiMagazzino.Model
{
    public class Datiferighimovimenti : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private int iddatifedocumenti;
        /// <summary>
        /// The three links are nullable, so any of them can be left unset; a null link is never
        /// flagged by the indexer.
        /// </summary>
        private Nullable<int> idmovimentimagazzinoarticoli;
        private Nullable<int> idcassadettaglio;
        private Nullable<int> idmovimentiparcellazione;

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
        public int IdDatiFeDocumenti
        {
            get
            { return iddatifedocumenti; }
            set
            {
                iddatifedocumenti = value;
                OnPropertyChanged("IdDatiFeDocumenti");
            }
        }
        public Nullable<int> IdMovimentiMagazzinoArticoli
        {
            get
            { return idmovimentimagazzinoarticoli; }
            set
            {
                idmovimentimagazzinoarticoli = value;
                OnPropertyChanged("IdMovimentiMagazzinoArticoli");
            }
        }
        public Nullable<int> IdCassaDettaglio
        {
            get
            { return idcassadettaglio; }
            set
            {
                idcassadettaglio = value;
                OnPropertyChanged("IdCassaDettaglio");
            }
        }
        public Nullable<int> IdMovimentiParcellazione
        {
            get
            { return idmovimentiparcellazione; }
            set
            {
                idmovimentiparcellazione = value;
                OnPropertyChanged("IdMovimentiParcellazione");
            }
        }


        #region Errori
        /// <summary>
        /// Always null, so no object-level error is reported; only the indexer produces per-column
        /// messages.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        public string this[string columnName]
        {
            get
            {
                // IsValid is reset and recomputed from the whole object on each call, whatever
                // columnName is. For example, with IdDatiFeDocumenti at 0, asking for "Id" returns
                // null but still leaves IsValid false.
                IsValid = true;
                string mess = "Campo obbligatorio";
                string Result = null;
                if (IdDatiFeDocumenti == 0)
                {
                    IsValid = false;
                    if (columnName == "IdDatiFeDocumenti") Result = mess;
                }
                return Result;
            }
        }
        #endregion
    }
}
