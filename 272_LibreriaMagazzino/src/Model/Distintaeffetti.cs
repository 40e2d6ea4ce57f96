/*
 * Bindable record whose property setters store a backing field and call OnPropertyChanged with the
 * property name, so bound views refresh. IDataErrorInfo validation runs through the string
 * indexer: each call rechecks four required values, sets the inherited IsValid flag for the whole
 * object, and returns the required-field message only for the column asked about. ListaEffetti
 * holds the Effetti objects attached to it. DataStampaVisualizza turns the nullable DataStampa
 * into display text and is recomputed on every read.
 */
using System;
using System.ComponentModel;
using System.Collections.ObjectModel;
using System.Windows;

using Libreria;


namespace LibreriaMagazzino.Model
{
    public class Distintaeffetti : ZENRELORModel, IDataErrorInfo
    {
        #region Campi DataBase

        private int id;

        private int idaziendeattivita;

        private int numerodistinta;

        private int bancapresentazione;

        private string tipopresentazione;

        /// <summary>
        /// Nullable so that an unset reference is stored as null rather than 0; the indexer checks
        /// none of the nullable fields.
        /// </summary>
        private int? idprimanotapresentazione;

        private DateTime? datastampa;

        private int? idprimanotaincasso;

        private int? idprimanotaaccredito;

        private bool? swdistintevecchie;

        private string iban;
        private string tipoeffetto;

        private decimal? importodistinta;

        private ObservableCollection<Effetti> listaeffetti;

        private Visibility swcontabilizzato;
        private Visibility swcancellabile;







        public int Id
        {
            get { return id; }
            set 
            { 
                id = value;
                OnPropertyChanged("Id"); 
            }
        
        }

        public int IdAziendeAttivita
        {

            get { return idaziendeattivita; }
            set 
            { 
                idaziendeattivita = value;
                OnPropertyChanged("IdAziendeAttivita"); 
            }

        }

        [CifreIntere(6)]
        public int NumeroDistinta
        {

            get { return numerodistinta; }
            set 
            { 
                numerodistinta = value;
                OnPropertyChanged("NumeroDistinta"); 
            }

        }

        public int BancaPresentazione
        {

            get { return bancapresentazione; }
            set 
            { 
                bancapresentazione = value;
                OnPropertyChanged("BancaPresentazione"); 
            }

        }

        [LunghezzaMax(3)]
        public string TipoPresentazione
        {

            get { return tipopresentazione; }
            set 
            { 
                tipopresentazione = value;
                OnPropertyChanged("TipoPresentazione"); 
            }

        }

        public int? IdPrimaNotaPresentazione
        {

            get { return idprimanotapresentazione; }
            set 
            { 
                idprimanotapresentazione = value;
                OnPropertyChanged("IdPrimaNotaPresentazione"); 
            }

        }

        public DateTime? DataStampa
        {

            get { return datastampa; }
            set
                { 
                datastampa = value;
                OnPropertyChanged("DataStampa");
                // DataStampaVisualizza is derived from DataStampa on each read, so it is notified
                // here as well; without this second call a bound label would keep showing the old
                // date.
                OnPropertyChanged("DataStampaVisualizza");
            }

        }

        public int? IdPrimaNotaIncasso
        {

            get { return idprimanotaincasso; }
            set 
            { 
                idprimanotaincasso = value;
                OnPropertyChanged("IdPrimaNotaIncasso"); 
            }

        }

        public int? IdPrimaNotaAccredito
        {
            get { return idprimanotaaccredito; }
            set
            {
                idprimanotaaccredito = value;
                OnPropertyChanged("IdPrimaNotaAccredito");
            }
        }

        public bool? swDistinteVecchie
        {
            get { return swdistintevecchie; }
            set
            {
                swdistintevecchie = value;
                OnPropertyChanged("swDistinteVecchie");
            }
        }

        #region Implementazione Generale delle Interfacce

        /// <summary>
        /// Always null, so there is no object-level error text, only the per-column messages from
        /// the indexer.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        /// <summary>
        /// Every call re-evaluates all four checks, whatever columnName is, so IsValid afterwards
        /// reflects the whole object and not just the queried column. Example: with NumeroDistinta
        /// 0 and everything else set, asking for "Iban" returns null yet leaves IsValid false,
        /// while asking for "NumeroDistinta" returns the message.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // Indica che nella classe non è presente alcun errore
                IsValid = true;

                // Variabile d'appoggio
                string szMsgCampoObbligatorio = "Campo obbligatorio";
                string szErrore = null;

                #region Tooltip Features

                // Zero is the unset value of an int field, so 0 counts as missing; any nonzero
                // value passes, including a negative one.
                if (IdAziendeAttivita == 0)
                {
                    IsValid = false;
                    if (columnName == "IdAziendeAttivita")
                        szErrore = szMsgCampoObbligatorio;
                }

                if (NumeroDistinta == 0)
                {
                    IsValid = false;
                    if (columnName == "NumeroDistinta")
                        szErrore = szMsgCampoObbligatorio;
                }

                if (BancaPresentazione == 0)
                {
                    IsValid = false;
                    if (columnName == "BancaPresentazione")
                        szErrore = szMsgCampoObbligatorio;
                }

                // Both null and "" count as missing; a whitespace-only string passes because
                // IsNullOrEmpty does not trim.
                if (string.IsNullOrEmpty(TipoPresentazione))
                {
                    IsValid = false;
                    if (columnName == "TipoPresentazione")
                        szErrore = szMsgCampoObbligatorio;
                }


                #endregion

                // Null means no error for this column; WPF treats a non-empty string returned here
                // as a validation error on the bound field.
                return szErrore;
            }
        }

        #endregion

        #endregion

        #region Campi calcolati

        public string Iban
        {
            get { return iban; }
            set
            {
                iban = value;
                OnPropertyChanged("Iban");
            }
        }

        public string TipoEffetto
        {
            get { return tipoeffetto; }
            set
            {
                tipoeffetto = value;
                OnPropertyChanged("TipoEffetto");
            }
        }



        public decimal? ImportoDistinta
        {
            get { return importodistinta; }
            set
            {
                importodistinta = value;
                OnPropertyChanged("ImportoDistinta");
            }
        }

        /// <summary>
        /// Replacing the collection raises ListaEffetti; adding or removing items inside it is
        /// reported by the ObservableCollection's own CollectionChanged event instead.
        /// </summary>
        public ObservableCollection<Effetti> ListaEffetti
        {
            get { return listaeffetti; }
            set
            {
                listaeffetti = value;
                OnPropertyChanged("ListaEffetti");
            }
        }

        /// <summary>
        /// Uses Visibility rather than bool so it can bind straight to an element's Visibility; the
        /// field's default is Visible, the enum's zero value.
        /// </summary>
        public Visibility swContabilizzato
        {
            get { return swcontabilizzato; }
            set
            {
                swcontabilizzato = value;
                OnPropertyChanged("swContabilizzato");
            }
        }

        public Visibility swCancellabile
        {
            get { return swcancellabile; }
            set
            {
                swcancellabile = value;
                OnPropertyChanged("swCancellabile");
            }
        }

        private string datastampavisualizza;
        /// <summary>
        /// Rebuilt from DataStampa on every read: when FunzioniNumeriche.IsNullOrZero returns
        /// false, the date is formatted with ToShortDateString, which follows the current culture's
        /// short date pattern; otherwise the text is empty.
        /// </summary>
        public string DataStampaVisualizza
        {
            get 
            {
                datastampavisualizza = string.Empty;
                if (!FunzioniNumeriche.IsNullOrZero(DataStampa))
                    datastampavisualizza = DataStampa.Value.ToShortDateString();
                return datastampavisualizza;
            }
            set
            {
                datastampavisualizza = value;
                OnPropertyChanged("DataStampaVisualizza");
            }
        }

        #endregion
    }
}
