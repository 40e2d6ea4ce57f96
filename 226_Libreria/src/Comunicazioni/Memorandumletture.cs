/*
 * Holds a record with two integer ids, a required timestamp, an optional date and a name, each
 * setter storing its value and then calling the inherited OnPropertyChanged, even when the value
 * is unchanged. The indexer runs every required-field check on each call and sets the inherited
 * IsValid from the whole record, but returns a message only for the column asked about.
 */
using System;
using System.ComponentModel;

namespace Libreria.Comunicazioni
{
    public class Memorandumletture : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        public int Id
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }

        private int idmemorandum;
        public int IdMemorandum
        {
            get => idmemorandum;
            set
            {
                idmemorandum = value;
                OnPropertyChanged(nameof(IdMemorandum));
            }
        }

        private int idtecnico;
        public int IdTecnico
        {
            get => idtecnico;
            set
            {
                idtecnico = value;
                OnPropertyChanged(nameof(IdTecnico));
            }
        }

        private DateTime dataoralettura;
        public DateTime DataOraLettura
        {
            get => dataoralettura;
            set
            {
                dataoralettura = value;
                OnPropertyChanged(nameof(DataOraLettura));
            }
        }

        private DateTime? data;
        public DateTime? Data
        {
            get => data;
            set
            {
                data = value;
                OnPropertyChanged(nameof(Data));
            }
        }

        #region Validazione
        /// <summary>
        /// Always null, so no record-level error is reported; messages come only per column from
        /// the indexer.
        /// </summary>
        public string? Error => null;

        public string? this[string columnName]
        {
            get
            {
                // IsValid starts true and any failing check below clears it whatever columnName
                // is: asking for IdTecnico when IdMemorandum is 0 and IdTecnico is 5 returns null
                // yet leaves IsValid false.
                IsValid = true;
                string campoObbligatorioString = "Campo obbligatorio";
                string? result = null;

                if (IdMemorandum == 0)
                {
                    IsValid = false;
                    if (columnName == nameof(IdMemorandum))
                        result = campoObbligatorioString;
                }

                if (IdTecnico == 0)
                {
                    IsValid = false;
                    if (columnName == nameof(IdTecnico))
                        result = campoObbligatorioString;
                }

                // DateTime.MinValue is the default of an unset DateTime, so a never-assigned
                // DataOraLettura counts as missing; the nullable Data is not checked.
                if (DataOraLettura == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == nameof(DataOraLettura))
                        result = campoObbligatorioString;
                }

                return result;
            }
        }
        #endregion


        /// <summary>
        /// Plain auto-property with no change notification and no validation, unlike the properties
        /// above.
        /// </summary>
        public string? NomeTecnico { get; set; }

    }

}
