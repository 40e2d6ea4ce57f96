/*
 * Bindable record tying a work relationship to a date, an optional substitute date and a swElimina
 * flag, each setter raising a change notification under the property name. Validation through
 * IDataErrorInfo requires IdRapportiLavoro and Data.
 */
using System;
using Libreria;
using System.ComponentModel;
using System.ComponentModel.DataAnnotations;
using Key = System.ComponentModel.DataAnnotations.KeyAttribute;

namespace Presenze.Model
{
    public class Presenzeriposi : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        private int idrapportilavoro;
        public int IdRapportiLavoro
        {
            get { return idrapportilavoro; }
            set
            {
                idrapportilavoro = value;
                OnPropertyChanged("IdRapportiLavoro");
            }
        }

        private DateTime data;
        public DateTime Data
        {
            get { return data; }
            set
            {
                data = value;
                OnPropertyChanged("Data");
            }
        }

        private DateTime? datasostitutiva;
        public DateTime? DataSostitutiva
        {
            get { return datasostitutiva; }
            set
            {
                datasostitutiva = value;
                OnPropertyChanged("DataSostitutiva");
            }
        }

        private bool? swelimina;
        public bool? swElimina
        {
            get { return swelimina; }
            set
            {
                swelimina = value;
                OnPropertyChanged("swElimina");
            }
        }

        public string Error
        {
            get { return (null); }
        }

        /// <summary>
        /// IsValid is reset and recomputed over both required fields on every call, while the
        /// message is returned only for the queried column, so asking about another property can
        /// still leave IsValid false.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string sErrore = "Campo obbligatorio";

                string Result = null;

                if (this.IdRapportiLavoro == 0)
                {
                    IsValid = false;
                    if (columnName == "IdRapportiLavoro")
                        Result = sErrore;
                }

                // An unassigned DateTime holds MinValue, so a Data never set counts as missing;
                // DataSostitutiva is nullable and not checked.
                if (this.Data == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == "Data")
                        Result = sErrore;
                }
                return Result;
            }
        }
    }

}
