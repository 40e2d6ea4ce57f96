/*
 * Bindable row with an activity, Sezionale, date, row type, account id, VAT code, three optional
 * cost references and an amount. Each setter raises OnPropertyChanged with the property name as a
 * string literal, so renaming a property means updating its literal. IDataErrorInfo validation
 * requires six fields. The indexer re-checks all of them on every call and sets the inherited
 * IsValid for the whole row. It returns "Campo obbligatorio" only when the asked column is one
 * that fails.
 */
using Libreria;
using System;
using System.ComponentModel;
using System.ComponentModel.DataAnnotations.Schema;
using Venditabanco.Model;

namespace Venditabanco.Model
{
    public class Corrispettiviconti : ZENRELORModel, IDataErrorInfo
    {
        int id;
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        int idattivita;
        public int IdAttivita
        {
            get { return idattivita; }
            set
            {
                idattivita = value;
                OnPropertyChanged("IdAttivita");
            }
        }

        int sezionale;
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

        DateTime datacorrispettivi;
        public DateTime DataCorrispettivi
        {
            get { return datacorrispettivi; }
            set
            {
                datacorrispettivi = value;
                OnPropertyChanged("DataCorrispettivi");
            }
        }

        /// <summary>
        /// TipoRigo is required; null and the empty string both fail validation.
        /// </summary>
        string tiporigo;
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

        /// <summary>
        /// IdSchedaContabile is required, and 0, its default, fails validation.
        /// </summary>
        int idschedacontabile;
        public int IdSchedaContabile
        {
            get { return idschedacontabile; }
            set
            {
                idschedacontabile = value;
                OnPropertyChanged("IdSchedaContabile");
            }
        }

        /// <summary>
        /// CodiceIva is not among the checked fields here, so a row with no VAT code still
        /// validates, unlike Corrispettivi where it is required.
        /// </summary>
        string codiceiva;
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
        /// IdCentroCosto, IdAppaltoCommessa and IdCantiere are nullable and unchecked, so null
        /// simply means the link is unset.
        /// </summary>
        int? idcentrocosto;
        public int? IdCentroCosto
        {
            get { return idcentrocosto; }
            set
            {
                idcentrocosto = value;
                OnPropertyChanged("IdCentroCosto");
            }
        }

        int? idappaltocommessa;
        public int? IdAppaltoCommessa
        {
            get { return idappaltocommessa; }
            set
            {
                idappaltocommessa = value;
                OnPropertyChanged("IdAppaltoCommessa");
            }
        }

        int? idcantiere;
        public int? IdCantiere
        {
            get { return idcantiere; }
            set
            {
                idcantiere = value;
                OnPropertyChanged("IdCantiere");
            }
        }

        /// <summary>
        /// Importo is a non-nullable decimal, and the indexer rejects exactly 0 while negative
        /// amounts pass: -15.50 validates but 0.00 does not.
        /// </summary>
        decimal importo;
        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal Importo
        {
            get { return importo; }
            set
            {
                importo = value;
                OnPropertyChanged("Importo");
            }
        }

        /// <summary>
        /// Always null; per-field messages come only from the indexer.
        /// </summary>
        public string Error
        {
            get
            {
                return null;
            }
        }
        /// <summary>
        /// Every check runs regardless of columnName, so IsValid reflects all six rules after each
        /// call. For example, with IdSchedaContabile 0, a query for Importo returns null but
        /// IsValid ends false.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                //Stringa da restituire in caso di errore
                string msgErrore = "Campo obbligatorio";

                //Stringa da restituire in caso di esito corretto
                string ammesso = null;

                if (this.IdAttivita == 0)
                {
                    IsValid = false;
                    if (columnName == "IdAttivita")
                        ammesso = msgErrore;
                }

                if (this.Sezionale == 0)
                {
                    IsValid = false;
                    if (columnName == "Sezionale")
                        ammesso = msgErrore;
                }

                // A date that was never assigned stays DateTime.MinValue and is treated as
                // missing.
                if (this.DataCorrispettivi == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == "DataCorrispettivi")
                        ammesso = msgErrore;
                }

                if (string.IsNullOrEmpty(this.TipoRigo))
                {
                    IsValid = false;
                    if (columnName == "TipoRigo")
                        ammesso = msgErrore;
                }

                if (this.IdSchedaContabile == 0)
                {
                    IsValid = false;
                    if (columnName == "IdSchedaContabile")
                        ammesso = msgErrore;
                }

                // Decimal equality ignores scale, so 0, 0.0 and 0.00 are all rejected.
                if (this.Importo == 0)
                {
                    IsValid = false;
                    if (columnName == "Importo")
                        ammesso = msgErrore;
                }

                return ammesso;
            }
        }
    }
}
