/*
 * Row of the scheduler log that panel 3 loads, shows and prints. Each setter raises change
 * notification through the ZENRELORModel base. The IDataErrorInfo indexer reports a missing
 * DataOra and updates IsValid.
 */
using Libreria;
using System;
using System.ComponentModel;

namespace LogOperazioni.Model
{
    public class Logscheduler : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged(nameof(Id)); }
        }
        private string tipo;
        [LunghezzaMax(10)]
        public string Tipo
        {
            get { return tipo; }
            set { tipo = value; OnPropertyChanged(nameof(Tipo)); }
        }
        private DateTime dataora;
        public DateTime DataOra
        {
            get { return dataora; }
            set { dataora = value; OnPropertyChanged(nameof(DataOra)); }
        }
        private string esito;
        [LunghezzaMax(999)]
        public string Esito
        {
            get { return esito; }
            set { esito = value; OnPropertyChanged(nameof(Esito)); }
        }


        public string Error => null;

        /// <summary>
        /// Recomputes IsValid from scratch on every call, and only from DataOra, so IsValid is
        /// false whenever DataOra is DateTime.MinValue, whichever column is asked. The error text
        /// is returned only when the column asked is DataOra; every other column gets null.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                const string campoObbligatorio = "Campo obbligatorio";
                string error = null;
                
                if (DataOra == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == nameof(DataOra))
                        error = campoObbligatorio;
                }
                
                return error;
            }
        }
    }
}
