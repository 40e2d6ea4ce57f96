/*
 * A bindable record of one accounting line, with change notification through ZENRELORModel and
 * per-field validation through IDataErrorInfo. Data binding asks the indexer for one column at a
 * time. Every call re-runs all six required-field rules and rewrites the inherited IsValid flag,
 * but returns a message only for the column asked about. IsValid therefore reflects the whole
 * object after any single query, while each field shows only its own error.
 */
using Libreria;
using System;
using System.ComponentModel;

namespace AcquisizioneFrontOffice.Model
{
    public class Corrispettiviconti : ZENRELORModel, IDataErrorInfo
    {
        #region proprietà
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

        private int idattivita;
        public int IdAttivita
        {
            get { return idattivita; }
            set
            {
                idattivita = value;
                OnPropertyChanged("IdAttivita");
            }
        }

        private int sezionale;
        /// <summary>
        /// The digit and length attributes on these properties are not read by the indexer below,
        /// which checks presence only.
        /// </summary>
        [CifreIntere(2)]
        public int Sezionale
        {
            get { return sezionale; }
            set
            {
                sezionale = value;
                OnPropertyChanged("Sezionale");
            }
        }

        private DateTime datacorrispettivi;
        public DateTime DataCorrispettivi
        {
            get { return datacorrispettivi; }
            set
            {
                datacorrispettivi = value;
                OnPropertyChanged("DataCorrispettivi");
            }
        }

        private string tiporigo;
        [LunghezzaMax(1)]
        public string TipoRigo
        {
            get { return tiporigo; }
            set
            {
                tiporigo = value;
                OnPropertyChanged("TipoRigo");
            }
        }

        private int idschedacontabile;
        public int IdSchedaContabile
        {
            get { return idschedacontabile; }
            set
            {
                idschedacontabile = value;
                OnPropertyChanged("IdSchedaContabile");
            }
        }

        private string codiceiva;
        [LunghezzaMax(10)]
        public string CodiceIva
        {
            get { return codiceiva; }
            set
            {
                codiceiva = value;
                OnPropertyChanged("CodiceIva");
            }
        }

        /// <summary>
        /// These three nullable links are not checked by the indexer, so null is accepted for each.
        /// </summary>
        private int? idcentrocosto;
        public int? IdCentroCosto
        {
            get { return idcentrocosto; }
            set
            {
                idcentrocosto = value;
                OnPropertyChanged("IdCentroCosto");
            }
        }

        private int? idappaltocommessa;
        public int? IdAppaltoCommessa
        {
            get { return idappaltocommessa; }
            set
            {
                idappaltocommessa = value;
                OnPropertyChanged("IdAppaltoCommessa");
            }
        }

        private int? idcantiere;
        public int? IdCantiere
        {
            get { return idcantiere; }
            set
            {
                idcantiere = value;
                OnPropertyChanged("IdCantiere");
            }
        }

        private decimal importo;
        [CifreIntere(8), CifreDecimali(2)]
        public decimal Importo
        {
            get { return importo; }
            set
            {
                importo = value;
                OnPropertyChanged("Importo");
            }
        }
        #endregion
        #region ERROR PROVIDER

        /// <summary>
        /// Always null, so no object-level error is ever reported; all messages come from the
        /// indexer.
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
                // The flag is reset first so a failure from an earlier call does not stick; since
                // every rule is re-evaluated below, the final value matches the current state.
                IsValid = true;
                string obbligatorio = "Campo obbligatorio";
                string errore = null;
                if (IdAttivita == 0)
                {
                    IsValid = false;
                    if (columnName == "IdAttivita")
                        errore = obbligatorio;
                }
                if (Sezionale == 0)
                {
                    IsValid = false;
                    if (columnName == "Sezionale")
                        errore = obbligatorio;
                }
                // An unset DateTime equals DateTime.MinValue, which is what marks the date as
                // missing.
                if (DataCorrispettivi == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == "DataCorrispettivi")
                        errore = obbligatorio;
                }
                // Both null and "" fail this check, but a whitespace-only value such as " "
                // passes.
                if (string.IsNullOrEmpty(TipoRigo))
                {
                    IsValid = false;
                    if (columnName == "TipoRigo")
                        errore = obbligatorio;
                }
                if (IdSchedaContabile == 0)
                {
                    IsValid = false;
                    if (columnName == "IdSchedaContabile")
                        errore = obbligatorio;
                }
                // Only exactly zero fails, so negative amounts are accepted. For example,
                // IdAttivita 5, Sezionale 0 and Importo 12.50 asked for "Importo" returns null,
                // yet IsValid ends false because of Sezionale.
                if (Importo == 0)
                {
                    IsValid = false;
                    if (columnName == "Importo")
                        errore = obbligatorio;
                }
                return errore;
            }
        }

        #endregion
    }
}
