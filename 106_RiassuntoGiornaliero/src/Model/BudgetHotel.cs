/*
 * Budgethotel is one budget amount for a structure, department, year and month, optionally
 * narrowed by channel and service, with notifying setters. The IDataErrorInfo indexer re-runs
 * every required-field check on each call, sets IsValid for the whole record, and returns the
 * message only for the queried column. ValoreCalcolato sits beside Valore, but nothing in this
 * class derives it.
 */
using Libreria;
using System;
using System.ComponentModel;

namespace RiassuntoGiornaliero.Model
{
    public class Budgethotel : ZENRELORModel, System.ComponentModel.IDataErrorInfo
    {
        private int id;
        private int idstrutturaricettiva;
        private int idreparto;
        private int anno;
        private int mese;
        private Nullable<int> idcanale;
        private Nullable<int> idservizio;
        private decimal valore;
        private decimal valorecalcolato;

        public int Id { get { return this.id; } set { this.id = value; OnPropertyChanged("Id"); } }
        public int IdStrutturaRicettiva { get { return this.idstrutturaricettiva; } set { this.idstrutturaricettiva = value; OnPropertyChanged("IdStrutturaRicettiva"); } }
        public int IdReparto { get { return this.idreparto; } set { this.idreparto = value; OnPropertyChanged("IdReparto"); } }
        public int Anno { get { return this.anno; } set { this.anno = value; OnPropertyChanged("Anno"); } }
        public int Mese { get { return this.mese; } set { this.mese = value; OnPropertyChanged("Mese"); } }
        public Nullable<int> IdCanale { get { return this.idcanale; } set { this.idcanale = value; OnPropertyChanged("IdCanale"); } }
        public Nullable<int> IdServizio { get { return this.idservizio; } set { this.idservizio = value; OnPropertyChanged("IdServizio"); } }
        public decimal Valore { get { return this.valore; } set { this.valore = value; OnPropertyChanged("Valore"); } }

        /// <summary>
        /// Always null; errors surface per column and through IsValid.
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
                // Reset first, so one failing field anywhere leaves IsValid false after any column
                // query.
                IsValid = true;
                string msg = "Campo obbligatorio";
                string res = null;
                if (IdStrutturaRicettiva == 0)
                {
                    IsValid = false;
                    if (columnName == nameof(IdStrutturaRicettiva)) res = msg;
                }
                if (IdReparto == 0)
                {
                    IsValid = false;
                    if (columnName == nameof(IdReparto)) res = msg;
                }
                if (Anno == 0)
                {
                    IsValid = false;
                    if (columnName == nameof(Anno)) res = msg;
                }
                // Only zero is rejected and there is no range check, so a Mese of 13 or a negative
                // Anno passes.
                if (Mese == 0)
                {
                    IsValid = false;
                    if (columnName == nameof(Mese)) res = msg;
                }
                // A zero budget counts as missing, while a negative Valore passes.
                if (Valore == 0.0M)
                {
                    IsValid = false;
                    if (columnName == nameof(Valore)) res = msg;
                }
                // IdCanale, IdServizio and ValoreCalcolato are never checked, so queries for them
                // return null.
                return res;
            }
        }

        public decimal ValoreCalcolato { get { return this.valorecalcolato; } set { this.valorecalcolato = value; OnPropertyChanged("ValoreCalcolato"); } }
    }
}
