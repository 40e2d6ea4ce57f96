/*
 * Bindable row whose setters store a field and call OnPropertyChanged with the property name. The
 * IDataErrorInfo indexer requires Idmovimentimagazzino and IdAgente to be nonzero, and Imponibile
 * and ImportoProvvigioni to differ from 0.00. Each call rechecks all four, updates the inherited
 * IsValid flag for the whole object and returns the message only for the queried column.
 * RagionprineVane and AliquotaMedia are extra values that the indexer does not check.
 */
using Libreria;
using System.ComponentModel;

namespace LibreriaMagazzino.Model
{
    public class Provvigioni : ZENRELORModel, IDataErrorInfo
    {

        private int id;
        private int idmovimentimagazzino;
        private int idagente;
        private decimal imponibile;
        private decimal importoprovvigioni;
        /// <summary>
        /// Nullable bool, so it reads null, not false, until assigned; nothing in this class reads
        /// it.
        /// </summary>
        private bool? swcalcolobloccato;

        private string ragionprinevane;
        private decimal aliquotamedia;
        #region Agent properties

        public int Id
        {

            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }

        }

        /// <summary>
        /// The property name, the string passed to OnPropertyChanged and the name checked in the
        /// indexer are all spelled Idmovimentimagazzino, so bindings must use this exact casing.
        /// </summary>
        public int Idmovimentimagazzino
        {

            get { return idmovimentimagazzino; }
            set
            {
                idmovimentimagazzino = value;
                OnPropertyChanged("Idmovimentimagazzino");
            }

        }

        public int IdAgente
        {

            get { return idagente; }
            set
            {
                idagente = value;
                OnPropertyChanged("IdAgente");
            }

        }

        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal Imponibile
        {

            get { return imponibile; }
            set
            {
                imponibile = value;
                OnPropertyChanged("Imponibile");
            }

        }

        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal ImportoProvvigioni
        {

            get { return importoprovvigioni; }
            set
            {
                importoprovvigioni = value;
                OnPropertyChanged("ImportoProvvigioni");
            }

        }

        public bool? swCalcoloBloccato
        {

            get { return swcalcolobloccato; }
            set
            {
                swcalcolobloccato = value;
                OnPropertyChanged("swCalcoloBloccato");
            }

        }

        #region Implementazione Generale delle Interfacce

        /// <summary>
        /// Always null; errors surface per column only.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        /// <summary>
        /// Example: with Imponibile 250.00, ImportoProvvigioni 0.00 and both ids set, asking for
        /// "Imponibile" returns null, asking for "ImportoProvvigioni" returns the message, and
        /// IsValid is false either way.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // Indica che nella classe non è presente alcun errore
                IsValid = true;

                // Variabili d'appoggio
                string szMsgCampoObbligatorio = "Campo obbligatorio";
                string szErrore = null;

                #region Tooltip Features

                // 0 is the int default, so an unassigned id fails.
                if (Idmovimentimagazzino == 0)
                {
                    IsValid = false;
                    if (columnName == "Idmovimentimagazzino")
                        szErrore = szMsgCampoObbligatorio;
                }

                if (IdAgente == 0)
                {
                    IsValid = false;
                    if (columnName == "IdAgente")
                        szErrore = szMsgCampoObbligatorio;
                }

                // Decimal comparison ignores trailing zeros, so 0, 0.0m and 0.00m all fail; any
                // nonzero amount passes, including a negative one.
                if (Imponibile == 0.00m)
                {
                    IsValid = false;
                    if (columnName == "Imponibile")
                        szErrore = szMsgCampoObbligatorio;
                }

                if (ImportoProvvigioni == 0.00m)
                {
                    IsValid = false;
                    if (columnName == "ImportoProvvigioni")
                        szErrore = szMsgCampoObbligatorio;
                }

                #endregion

                return szErrore;
            }
        }

        #endregion

        #endregion

        #region Campi calcolati

        public string RagionprineVane
        {
            get { return ragionprinevane; }
            set
            {
                ragionprinevane = value;
                OnPropertyChanged("RagionprineVane");
            }
        }

        /// <summary>
        /// Stored as given; nothing here derives it from Imponibile or ImportoProvvigioni.
        /// </summary>
        public decimal AliquotaMedia
        {
            get { return aliquotamedia; }
            set
            {
                aliquotamedia = value;
                OnPropertyChanged("AliquotaMedia");
            }
        }

        #endregion

    }

}
