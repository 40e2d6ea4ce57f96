/*
 * Bindable record in which each setter stores its backing field and calls OnPropertyChanged with
 * the property name. The IDataErrorInfo indexer rechecks five required values on every call, sets
 * the inherited IsValid flag for the whole object and returns the required-field message only for
 * the column asked about. ListaScadenze holds related Scadenze objects. The Visibility properties
 * can drive element visibility in a bound view directly.
 */
using Libreria;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows;

namespace LibreriaMagazzino.Model
{

    /// <summary>
    /// Implements IDataErrorInfo so that WPF bindings that validate on data errors can read
    /// per-field messages through the indexer below.
    /// </summary>
    public class Effetti : ZENRELORModel, IDataErrorInfo
    {

        #region Campi DataBase

        private int id;

        private int idaziendeattivita;

        private int idcliente;

        /// <summary>
        /// Non-nullable DateTime, so an unset date reads as DateTime.MinValue, which the indexer
        /// treats as missing.
        /// </summary>
        private DateTime datascadenza;

        private string tipoeffetto;

        private string bancaappoggio;

        private string tiposaldo;

        private int? numeroeffetto;

        /// <summary>
        /// IdDistinta is nullable, while NumeroDistinta is a plain int that reads 0 when unset; the
        /// indexer checks neither.
        /// </summary>
        private int? iddistinta;

        private string tipologiaaddebitorid;

        private decimal importoeffetto;

        private int numerodistinta;

        private string ibanpresentazione;

        private string ragionprinevane;

        /// <summary>
        /// Nullable, so it reads null rather than false until assigned.
        /// </summary>
        private bool? scelta;

        private ObservableCollection<Scadenze> listascadenze;

        private Visibility swinsoluto;
        private Visibility swcreoinsoluto;

        private string documenti;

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

        public int IdCliente
        {

            get { return idcliente; }
            set 
            { 
                idcliente = value;
                OnPropertyChanged("IdCliente"); 
            }

        }

        public DateTime DataScadenza
        {

            get { return datascadenza; }
            set 
            { 
                datascadenza = value;
                OnPropertyChanged("DataScadenza"); 
            }

        }

        [LunghezzaMax(2)]
        public string TipoEffetto
        {

            get { return tipoeffetto; }
            set 
            { 
                tipoeffetto = value;
                OnPropertyChanged("TipoEffetto"); 
            }
        }

        [LunghezzaMax(40)]
        public string BancaAppoggio
        {

            get { return bancaappoggio; }
            set 
            { 
                bancaappoggio = value;
                OnPropertyChanged("BancaAppoggio"); 
            }

        }

        [LunghezzaMax(1)]
        public string TipoSaldo
        {

            get { return tiposaldo; }
            set 
            { 
                tiposaldo = value;
                OnPropertyChanged("TipoSaldo"); 
            }

        }

        [CifreIntere(6)]
        public int? NumeroEffetto
        {

            get { return numeroeffetto; }
            set 
            { 
                numeroeffetto = value;
                OnPropertyChanged("NumeroEffetto"); 
            }

        }

        public int? IdDistinta
        {

            get { return iddistinta; }
            set 
            { 
                iddistinta = value;
                OnPropertyChanged("IdDistinta"); 
            }

        }

        [LunghezzaMax(4)]
        public string TipologiaAddebitoRid
        {

            get { return tipologiaaddebitorid; }
            set 
            { 
                tipologiaaddebitorid = value;
                OnPropertyChanged("TipologiaAddebitoRid"); 
            }

        }

        #region Implementazione Generale delle Interfacce

        /// <summary>
        /// Always null: errors are reported per column through the indexer only.
        /// </summary>
        public string Error
        {
            get 
            { return null; }
        }

        /// <summary>
        /// Each call re-runs all five checks regardless of columnName. Example: with TipoSaldo ""
        /// and every other required value set, asking for "TipoEffetto" returns null but still
        /// leaves IsValid false, while asking for "TipoSaldo" returns the message.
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

                // An int id of 0 counts as missing; negative values pass.
                if (IdAziendeAttivita == 0)
                {
                    IsValid = false;
                    if (columnName == "IdAziendeAttivita")
                        szErrore = szMsgCampoObbligatorio;
                }

                if (IdCliente == 0)
                {
                    IsValid = false;
                    if (columnName == "IdCliente")
                        szErrore = szMsgCampoObbligatorio;
                }

                // Only the exact DateTime.MinValue fails; any other date passes, even one far in
                // the past.
                if (DataScadenza == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == "DataScadenza")
                        szErrore = szMsgCampoObbligatorio;
                }

                // Null or "" fails; whitespace passes, since IsNullOrEmpty does not trim.
                if (string.IsNullOrEmpty(TipoEffetto))
                {
                    IsValid = false;
                    if (columnName == "TipoEffetto")
                        szErrore = szMsgCampoObbligatorio;
                }

                if (string.IsNullOrEmpty(TipoSaldo))
                {
                    IsValid = false;
                    if (columnName == "TipoSaldo")
                        szErrore = szMsgCampoObbligatorio;
                }


                #endregion

                // At most one branch can match columnName, so the result is either the message for
                // that column or null; columns not checked above, such as ImportoEffetto, always
                // get null.
                return szErrore;
            }
        }

        #endregion



        #endregion

        #region Campi calcolati

        /// <summary>
        /// Properties from here on are not checked by the indexer, and setting them only raises
        /// their own change notification; this one is a non-nullable decimal that reads 0 until
        /// set.
        /// </summary>
        public decimal ImportoEffetto
        {
            get { return importoeffetto; }
            set
            {
                importoeffetto = value;
                OnPropertyChanged("ImportoEffetto");
            }
        }

        /// <summary>
        /// Plain int beside the nullable IdDistinta; it reads 0 when no value has been assigned.
        /// </summary>
        public int NumeroDistinta
        {
            get { return numerodistinta; }
            set
            {
                numerodistinta = value;
                OnPropertyChanged("NumeroDistinta");
            }
        }

        public string IbanPresentazione
        {
            get { return ibanpresentazione; }
            set
            {
                ibanpresentazione = value;
                OnPropertyChanged("IbanPresentazione");
            }
        }

        public string RagionprineVane
        {
            get { return ragionprinevane; }
            set
            {
                ragionprinevane = value;
                OnPropertyChanged("RagionprineVane");
            }
        }

        public bool? Scelta
        {
            get { return scelta; }
            set
            {
                scelta = value;
                OnPropertyChanged("Scelta");
            }
        }

        /// <summary>
        /// Raises ListaScadenze only when the whole collection is replaced; changes to items inside
        /// it are reported by the ObservableCollection's CollectionChanged.
        /// </summary>
        public ObservableCollection<Scadenze> ListaScadenze
        {

            get { return listascadenze; }
            set
            {
                listascadenze = value;
                OnPropertyChanged("ListaScadenze");
            }

        }

        /// <summary>
        /// Uses Visibility rather than bool so it binds straight to an element's Visibility; the
        /// default is Visible, the enum's zero value.
        /// </summary>
        public Visibility swInsoluto
        {
            get { return swinsoluto; }
            set
            {
                swinsoluto = value;
                OnPropertyChanged("swInsoluto");
            }
        }

        public Visibility swCreoInsoluto
        {
            get { return swcreoinsoluto; }
            set
            {
                swcreoinsoluto = value;
                OnPropertyChanged("swCreoInsoluto");
            }
        }

        public string Documenti
        {
            get { return documenti; }
            set
            {
                documenti = value;
                OnPropertyChanged("Documenti");
            }
        }

        #endregion

    }

}
