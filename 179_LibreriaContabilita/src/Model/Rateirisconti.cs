/*
 * Bindable row holding one calculated amount for an esercizio, linked to a journal-account row
 * through IdPrimaNotaConti. Each setter stores the value and calls OnPropertyChanged with the
 * property name. The IDataErrorInfo indexer re-runs all four required-field checks on every call
 * and updates the inherited IsValid for the whole object. It returns a message only when the
 * requested column is one of the failing fields.
 */
using Libreria;
using System.ComponentModel;
using System.ComponentModel.DataAnnotations;

namespace LibreriaContabilita.Model
{
    public class Rateirisconti : ZENRELORModel, IDataErrorInfo
    {
        #region Variabili di istanza
        private int id;
        private int idprimanotaconti;
        private int eserciziocalcolo;
        private string tiporateorisconto;
        private decimal importocalcolo;
        /// <summary>
        /// Nullable and not checked by the indexer, so a row with no IdPrimaNota still validates.
        /// </summary>
        private int? idprimanota;
        #endregion

        #region Proprietà
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public int IdPrimaNotaConti
        {
            get { return idprimanotaconti; }
            set
            {
                idprimanotaconti = value;
                OnPropertyChanged("IdPrimaNotaConti");
            }
        }

        [CifreIntere(4)]
        public int EsercizioCalcolo
        {
            get { return eserciziocalcolo; }
            set
            {
                eserciziocalcolo = value;
                OnPropertyChanged("EsercizioCalcolo");
            }
        }

        [LunghezzaMax(4)]
        public string TipoRateoRisconto
        {
            get { return tiporateorisconto; }
            set
            {
                tiporateorisconto = value;
                OnPropertyChanged("TipoRateoRisconto");
            }
        }

        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal ImportoCalcolo
        {
            get { return importocalcolo; }
            set
            {
                importocalcolo = value;
                OnPropertyChanged("ImportoCalcolo");
            }
        }

        public int? IdPrimaNota
        {
            get { return idprimanota; }
            set
            {
                idprimanota = value;
                OnPropertyChanged("IdPrimaNota");
            }
        }
        #endregion

        #region IDataErrorInfo Members
        public string Error
        {
            // Il meccanismo di WPF software gli errori di validazione richiede solo 
            // di implementare l'indexer di questa interfaccia. Non useremo questa 
            // proprietà ed implementiamo la proprietà che restituisce sempre null
            get
            {
                return null;
            }
        }
        public string this[string columnName]
        {
            get
            {
                // IsValid is reset and then recomputed from every rule, whichever column is asked
                // about. For example, with IdPrimaNotaConti = 0 and EsercizioCalcolo = 2023,
                // asking for "EsercizioCalcolo" returns null, yet IsValid ends up false.
                IsValid = true;
                string messaggio = "Campo obbligatorio";
                string result = null;
                #region Validation
                if (IdPrimaNotaConti == 0)
                {
                    IsValid = false;
                    if (columnName == "IdPrimaNotaConti")
                        result = messaggio;
                }

                if (EsercizioCalcolo == 0)
                {
                    IsValid = false;
                    if (columnName == "EsercizioCalcolo")
                        result = messaggio;
                }

                if (string.IsNullOrEmpty(TipoRateoRisconto))
                {
                    IsValid = false;
                    if (columnName == "TipoRateoRisconto")
                        result = messaggio;
                }

                // Only an exact zero counts as missing, so a negative amount such as -150.00
                // passes.
                if (ImportoCalcolo == decimal.Zero)
                {
                    IsValid = false;
                    if (columnName == "ImportoCalcolo")
                        result = messaggio;
                }

                #endregion
                // Columns with no rule here, such as Id or IdPrimaNota, always get null.
                return result;
            }
        }

        #endregion
    }
}
