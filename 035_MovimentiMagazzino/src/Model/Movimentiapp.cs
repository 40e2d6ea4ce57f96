/*
 * Bindable model of one movement. Its columns hold a header (Tipo, date, number,
 * customer/supplier, deposit and destination ids, user), three numbered groups of payment type,
 * amount and description, an expense image and description, a loading deposit and a delivery date.
 * Outside that region sit a selection flag, RagionprineVane, a deposit name, article lines, a
 * total, an image and its Visibility, none of which is validated. Every setter stores the value
 * and then calls the base OnPropertyChanged with the exact property name. IDataErrorInfo
 * validation requires a non-empty Tipo and a DataMovimento other than DateTime.MinValue.
 */
using Libreria;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows;

namespace MovimentiMagazzino.Model
{
    /// <summary>
    /// Movement entered on the mobile app, with up to three payments, an expense and bridator item
    /// lines.
    /// </summary>
    public class Movimentiapp : ZENRELORModel, IDataErrorInfo
    {
        #region ColonneTabella
        private int id;
        private string tipo;
        /// <summary>
        /// Not nullable, so a new instance starts at DateTime.MinValue, which the indexer treats as
        /// a missing date.
        /// </summary>
        private DateTime datamovimento;
        private string numeromovimento;
        /// <summary>
        /// These ids are nullable, and null means the link is not set; validation requires none of
        /// them.
        /// </summary>
        private Nullable<int> idclifor;
        private Nullable<int> iddeposito;
        private Nullable<int> iddestinazione;
        private string utente;
        /// <summary>
        /// The payment fields come in three groups numbered 1 to 3; this class never sums or
        /// cross-checks them.
        /// </summary>
        private Nullable<int> idtipoincasso1;
        private Nullable<int> idtipoincasso2;
        private Nullable<int> idtipoincasso3;
        private Nullable<decimal> importoincasso1;
        private Nullable<decimal> importoincasso2;
        private Nullable<decimal> importoincasso3;
        private string descrizioneincasso1;
        private string descrizioneincasso2;
        private string descrizioneincasso3;
        private string immaginespesa;
        private string descrizionespesa;
        private Nullable<int> iddepositocarico;
        private Nullable<DateTime> dataconsegnamerce;
        private bool swselezionato;
        private string ragionprinevane;
        private string deposito;
        /// <summary>
        /// Starts null until a collection is assigned, so callers must assign one before adding
        /// lines.
        /// </summary>
        private ObservableCollection<Movimentiapparticoli> listaarticoli;
        /// <summary>
        /// Totale is stored, not computed: changing the payment amounts or ListaArticoli does not
        /// update it.
        /// </summary>
        private decimal totale;
        private string immagine;
        /// <summary>
        /// A WPF Visibility whose default enum value is Visible, so a new instance shows the image
        /// element until this is set.
        /// </summary>
        private Visibility swvisibileimg;


        public int Id
        {
            get
            { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        /// <summary>
        /// Tipo is required: a null or empty value makes the indexer mark the object invalid.
        /// </summary>
        [LunghezzaMax(2)]
        public string Tipo
        {
            get
            { return tipo; }
            set
            {
                tipo = value;
                OnPropertyChanged("Tipo");
            }
        }

        /// <summary>
        /// Required: the indexer flags the default DateTime.MinValue, so an unset date fails while
        /// any assigned date passes.
        /// </summary>
        public DateTime DataMovimento
        {
            get
            { return datamovimento; }
            set
            {
                datamovimento = value;
                OnPropertyChanged("DataMovimento");
            }
        }

        [LunghezzaMax(20)]
        public string NumeroMovimento
        {
            get
            { return numeromovimento; }
            set
            {
                numeromovimento = value;
                OnPropertyChanged("NumeroMovimento");
            }
        }
        public Nullable<int> IdClifor
        {
            get
            { return idclifor; }
            set
            {
                idclifor = value;
                OnPropertyChanged("IdClifor");
            }
        }
        public Nullable<int> IdDeposito
        {
            get
            { return iddeposito; }
            set
            {
                iddeposito = value;
                OnPropertyChanged("IdDeposito");
            }
        }
        public Nullable<int> IdDestinazione
        {
            get
            { return iddestinazione; }
            set
            {
                iddestinazione = value;
                OnPropertyChanged("IdDestinazione");
            }
        }
        [LunghezzaMax(20)]
        public string Utente
        {
            get
            { return utente; }
            set
            {
                utente = value;
                OnPropertyChanged("Utente");
            }
        }
        public Nullable<int> IdTipoIncasso1
        {
            get
            { return idtipoincasso1; }
            set
            {
                idtipoincasso1 = value;
                OnPropertyChanged("IdTipoIncasso1");
            }
        }
        public Nullable<int> IdTipoIncasso2
        {
            get
            { return idtipoincasso2; }
            set
            {
                idtipoincasso2 = value;
                OnPropertyChanged("IdTipoIncasso2");
            }
        }
        public Nullable<int> IdTipoIncasso3
        {
            get
            { return idtipoincasso3; }
            set
            {
                idtipoincasso3 = value;
                OnPropertyChanged("IdTipoIncasso3");
            }
        }

        /// <summary>
        /// The three amounts are nullable, so a payment group that is never set stays null rather
        /// than 0.
        /// </summary>
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public Nullable<decimal> ImportoIncasso1
        {
            get
            { return importoincasso1; }
            set
            {
                importoincasso1 = value;
                OnPropertyChanged("ImportoIncasso1");
            }
        }
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public Nullable<decimal> ImportoIncasso2
        {
            get
            { return importoincasso2; }
            set
            {
                importoincasso2 = value;
                OnPropertyChanged("ImportoIncasso2");
            }
        }
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public Nullable<decimal> ImportoIncasso3
        {
            get
            { return importoincasso3; }
            set
            {
                importoincasso3 = value;
                OnPropertyChanged("ImportoIncasso3");
            }
        }

        [LunghezzaMax(50)]
        public string DescrizioneIncasso1
        {
            get
            { return descrizioneincasso1; }
            set
            {
                descrizioneincasso1 = value;
                OnPropertyChanged("DescrizioneIncasso1");
            }
        }

        [LunghezzaMax(50)]
        public string DescrizioneIncasso2
        {
            get
            { return descrizioneincasso2; }
            set
            {
                descrizioneincasso2 = value;
                OnPropertyChanged("DescrizioneIncasso2");
            }
        }

        [LunghezzaMax(50)]
        public string DescrizioneIncasso3
        {
            get
            { return descrizioneincasso3; }
            set
            {
                descrizioneincasso3 = value;
                OnPropertyChanged("DescrizioneIncasso3");
            }
        }

        [LunghezzaMax(20)]
        public string ImmagineSpesa
        {
            get
            { return immaginespesa; }
            set
            {
                immaginespesa = value;
                OnPropertyChanged("ImmagineSpesa");
            }
        }

        [LunghezzaMax(50)]
        public string DescrizioneSpesa
        {
            get
            { return descrizionespesa; }
            set
            {
                descrizionespesa = value;
                OnPropertyChanged("DescrizioneSpesa");
            }
        }

        public Nullable<int> IdDepositoCarico
        {
            get
            { return iddepositocarico; }
            set
            {
                iddepositocarico = value;
                OnPropertyChanged("IdDepositoCarico");
            }
        }
        /// <summary>
        /// Unlike DataMovimento, this date is nullable and not validated, so null is accepted.
        /// </summary>
        public Nullable<DateTime> DataConsegnaMerce
        {
            get
            { return dataconsegnamerce; }
            set
            {
                dataconsegnamerce = value;
                OnPropertyChanged("DataConsegnaMerce");
            }
        }
        #endregion

        #region Errori
        /// <summary>
        /// Always null; errors are reported only per column through the indexer.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        public string this[string columnName]
        {
            get
            {
                // IsValid reflects both required checks on every call, whatever columnName is. For
                // example, an empty Tipo with a valid date, queried for "DataMovimento", returns
                // null yet sets IsValid false.
                IsValid = true;
                string mess = "Campo obbligatorio";
                string Result = null;
                // string.IsNullOrEmpty does not reject whitespace, so a Tipo of a single space
                // passes this check.
                if (string.IsNullOrEmpty(Tipo))
                {
                    IsValid = false;
                    if (columnName == "Tipo") Result = mess;
                }
                // DateTime.MinValue is the default of an unset DateTime, so this detects a date
                // that was never assigned.
                if (DataMovimento == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == "DataMovimento") Result = mess;
                }
                // At most one branch sets Result, because each check compares columnName with a
                // different name.
                return Result;
            }
        }
        #endregion

        /// <summary>
        /// Notified under "swSelezionato" exactly, so bindings must use the same lower-case prefix.
        /// </summary>
        public bool swSelezionato
        {
            get
            { return swselezionato; }
            set
            {
                swselezionato = value;
                OnPropertyChanged("swSelezionato");
            }
        }
        public string RagionprineVane
        {
            get
            { return ragionprinevane; }
            set
            {
                ragionprinevane = value;
                OnPropertyChanged("RagionprineVane");
            }
        }
        public string Deposito
        {
            get
            { return deposito; }
            set
            {
                deposito = value;
                OnPropertyChanged("Deposito");
            }
        }

        /// <summary>
        /// Assigning a new collection notifies ListaArticoli; additions and removals inside it are
        /// raised by the ObservableCollection, not by this class.
        /// </summary>
        public ObservableCollection<Movimentiapparticoli> ListaArticoli
        {
            get
            { return listaarticoli; }
            set
            {
                listaarticoli = value;
                OnPropertyChanged("ListaArticoli");
            }
        }
        public decimal Totale
        {
            get
            { return totale; }
            set
            {
                totale = value;
                OnPropertyChanged("Totale");
            }
        }

        public string Immagine
        {
            get
            { return immagine; }
            set
            {
                immagine = value;
                OnPropertyChanged("Immagine");
            }
        }

        public Visibility swVisibileImg
        {
            get
            { return swvisibileimg; }
            set
            {
                swvisibileimg = value;
                OnPropertyChanged("swVisibileImg");
            }
        }
    }
}
