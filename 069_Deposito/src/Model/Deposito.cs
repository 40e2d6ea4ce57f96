/*
 * Holds the editable record for a storage location (deposito), a variant of it that carries a
 * selection flag for the merge dialog, and a small activity record. Each Deposito property writes
 * its backing field and then raises a change notification under its own name, so bound views
 * refresh. The IDataErrorInfo indexer reports the required-field errors and also recomputes
 * IsValid, which DepositoVVM reads to enable its save command. DepositiAccorpabili copies an
 * existing Deposito's values through GestioneDB.CopiaProprieta and starts unselected.
 * Aziendeattivita supplies the activity list whose first non-zero Id becomes the default for a new
 * Deposito.
 */
using Libreria;
using Libreria.GestioneTabelle;
using System;
using System.ComponentModel;

namespace Deposito.Model
{
    #region Deposito
    /// <summary>
    /// Bindable storage-location record; the notification and IsValid members used here come from
    /// ZENRELORModel.
    /// </summary>
    public class Deposito : ZENRELORModel, IDataErrorInfo
    {
        #region Proprietà
        /// <summary>
        /// Key of the record; DepositoVVM treats 0 as "not yet stored" and disables deletion for
        /// it.
        /// </summary>
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                // The string passed to OnPropertyChanged must match the property name exactly, or
                // bindings on that property will not refresh; the same holds for every setter
                // below.
                OnPropertyChanged("Id");
            }
        }

        public short IdAziende
        {
            get { return idaziende; }
            set
            {
                idaziende = value;
                OnPropertyChanged("IdAziende");
            }
        }

        /// <summary>
        /// Codice is checked for null or empty by the indexer below; the LunghezzaMax value of 10
        /// is not checked anywhere in this class.
        /// </summary>
        [LunghezzaMax(10)]
        public string Codice
        {
            // Codice is also compared against the loaded list in DepositoVVM.Aggiorna to refuse a
            // duplicate on insert.
            get { return codice; }
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }

        /// <summary>
        /// Descrizione is the second required field, and it is the text that the list filter in
        /// DepositoVVM searches.
        /// </summary>
        [LunghezzaMax(50)]
        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        /// <summary>
        /// Nullable link to an Aziendeattivita Id; DepositoVVM.Aggiungi fills it with the first
        /// activity whose Id is not 0.
        /// </summary>
        public int? IdAziendeAttivita
        {
            get { return idaziendeattivita; }
            set
            {
                idaziendeattivita = value;
                OnPropertyChanged("IdAziendeAttivita");
            }
        }

        /// <summary>
        /// Nullable flag, so null, false and true are three separate states for bindings and
        /// storage; the same applies to the other sw flags.
        /// </summary>
        public bool? swHtlIncidenzaColazione
        {
            get { return swhtlincidenzacolazione; }
            set
            {
                swhtlincidenzacolazione = value;
                OnPropertyChanged("swHtlIncidenzaColazione");
            }
        }

        public bool? swHtlIncidenzaPranzo
        {
            get { return swhtlincidenzapranzo; }
            set
            {
                swhtlincidenzapranzo = value;
                OnPropertyChanged("swHtlIncidenzaPranzo");
            }
        }

        public bool? swHtlIncidenzaCena
        {
            get { return swhtlincidenzacena; }
            set
            {
                swhtlincidenzacena = value;
                OnPropertyChanged("swHtlIncidenzaCena");
            }
        }

        public bool? swDepositoPrincipale
        {
            get { return swdepositoprincipale; }
            set
            {
                swdepositoprincipale = value;
                OnPropertyChanged("swDepositoPrincipale");
            }
        }

        public bool? swDepositoMateriePrime
        {
            get { return swdepositomaterieprime; }
            set
            {
                swdepositomaterieprime = value;
                OnPropertyChanged("swDepositoMateriePrime");
            }
        }

        public bool? swDepositoSemilavorati
        {
            get { return swdepositosemilavorati; }
            set
            {
                swdepositosemilavorati = value;
                OnPropertyChanged("swDepositoSemilavorati");
            }
        }

        /// <summary>
        /// Decimal with the attribute values of 10 integer digits and 3 decimal digits, so the
        /// largest value those limits allow is 9999999999.999.
        /// </summary>
        [CifreIntere(10)]
        [CifreDecimali(3)]
        public decimal? sianCapacita
        {
            get { return siancapacita; }
            set
            {
                siancapacita = value;
                OnPropertyChanged("sianCapacita");
            }
        }

        /// <summary>
        /// The ten Reparto properties share the same shape and the same LunghezzaMax value of 10.
        /// </summary>
        [LunghezzaMax(10)]
        public string Reparto01
        {
            get { return reparto01; }
            set
            {
                reparto01 = value;
                OnPropertyChanged("Reparto01");
            }
        }

        [LunghezzaMax(10)]
        public string Reparto02
        {
            get { return reparto02; }
            set
            {
                reparto02 = value;
                OnPropertyChanged("Reparto02");
            }
        }

        [LunghezzaMax(10)]
        public string Reparto03
        {
            get { return reparto03; }
            set
            {
                reparto03 = value;
                OnPropertyChanged("Reparto03");
            }
        }

        [LunghezzaMax(10)]
        public string Reparto04
        {
            get { return reparto04; }
            set
            {
                reparto04 = value;
                OnPropertyChanged("Reparto04");
            }
        }

        [LunghezzaMax(10)]
        public string Reparto05
        {
            get { return reparto05; }
            set
            {
                reparto05 = value;
                OnPropertyChanged("Reparto05");
            }
        }

        [LunghezzaMax(10)]
        public string Reparto06
        {
            get { return reparto06; }
            set
            {
                reparto06 = value;
                OnPropertyChanged("Reparto06");
            }
        }

        [LunghezzaMax(10)]
        public string Reparto07
        {
            get { return reparto07; }
            set
            {
                reparto07 = value;
                OnPropertyChanged("Reparto07");
            }
        }

        [LunghezzaMax(10)]
        public string Reparto08
        {
            get { return reparto08; }
            set
            {
                reparto08 = value;
                OnPropertyChanged("Reparto08");
            }
        }

        [LunghezzaMax(10)]
        public string Reparto09
        {
            get { return reparto09; }
            set
            {
                reparto09 = value;
                OnPropertyChanged("Reparto09");
            }
        }

        [LunghezzaMax(10)]
        public string Reparto10
        {
            get { return reparto10; }
            set
            {
                reparto10 = value;
                OnPropertyChanged("Reparto10");
            }
        }

        [LunghezzaMax(20)]
        public string HaccpProcedura
        {
            get { return haccpprocedura; }
            set
            {
                haccpprocedura = value;
                OnPropertyChanged("HaccpProcedura");
            }
        }

        [LunghezzaMax(20)]
        public string HaccpScheda
        {
            get { return haccpscheda; }
            set
            {
                haccpscheda = value;
                OnPropertyChanged("HaccpScheda");
            }
        }

        public int? IdDeposito
        {
            get { return iddeposito; }
            set
            {
                iddeposito = value;
                OnPropertyChanged("IdDeposito");
            }
        }

        [LunghezzaMax(10)]
        public string Sigla
        {
            get { return sigla; }
            set
            {
                sigla = value;
                OnPropertyChanged("Sigla");
            }
        }

        /// <summary>
        /// Single-character code; DepositoVVM.ListaTemperature offers null, "G" and "O", and each
        /// one fits this length.
        /// </summary>
        [LunghezzaMax(1)]
        public string RilevazioneTemperatura
        {
            get { return rilevazionetemperatura; }
            set
            {
                rilevazionetemperatura = value;
                OnPropertyChanged("RilevazioneTemperatura");
            }
        }
        
        public DateTime? DataFineUtilizzo
        {
            get { return datafineutilizzo; }
            set
            {
                datafineutilizzo = value;
                OnPropertyChanged("DataFineUtilizzo");
            }
        }

        /// <summary>
        /// Holds a Tabelle entry rather than a code; DepositoVVM.ListaColori supplies the entries
        /// offered for it.
        /// </summary>
        public Tabelle ColoreHaccp
        {
            get { return colorehaccp; }
            set
            {
                colorehaccp = value;
                OnPropertyChanged("ColoreHaccp");
            }
        }

        // Campi ZENRELOR
        public bool? LocaleSanificare
        {
            // Unlike the properties above, this setter is written on one line, but it notifies in
            // the same way.
            get { return localesanificare; }
            set { localesanificare = value; OnPropertyChanged("LocaleSanificare"); }
        }
        #endregion

        /// <summary>
        /// Backing fields for the properties above; assigning a field directly skips
        /// OnPropertyChanged, so bound views would not see the change.
        /// </summary>
        private int id;

        private short idaziende;

        private string codice;
        private string descrizione;

        private int? idaziendeattivita;

        private bool? swhtlincidenzacolazione;
        private bool? swhtlincidenzapranzo;
        private bool? swhtlincidenzacena;
        private bool? swdepositoprincipale;
        private bool? swdepositomaterieprime;
        private bool? swdepositosemilavorati;

        private decimal? siancapacita;

        private string reparto01;
        private string reparto02;
        private string reparto03;
        private string reparto04;
        private string reparto05;
        private string reparto06;
        private string reparto07;
        private string reparto08;
        private string reparto09;
        private string reparto10;
        private string haccpprocedura;
        private string haccpscheda;

        private int? iddeposito;
        private string sigla;
        private string rilevazionetemperatura;
        private DateTime? datafineutilizzo;
        private Tabelle colorehaccp;

        // Campi ZENRELOR
        private bool? localesanificare;

        #region Errori IDataErrorInfo
        /// <summary>
        /// Object-level error text is always null; errors are only reported per column through the
        /// indexer.
        /// </summary>
        public string Error { get { return null; } }

        public string this[string columnName]
        {
            get
            {
                // IsValid is reset on every query and then both required fields are checked,
                // whatever column is asked for, so it reflects the whole record and not just that
                // column.
                IsValid = true;
                string stringaErrore = "Campo obbligatorio";
                string messaggioErrore = null;

                // Example: with Codice "" and Descrizione "Cella", asking for "Codice" returns
                // "Campo obbligatorio", asking for "Descrizione" returns null, and IsValid is
                // false after either call.
                if (String.IsNullOrEmpty(Codice))
                {
                    IsValid = false;
                    if (columnName == "Codice")
                        messaggioErrore = stringaErrore;
                }
                if (String.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == "Descrizione")
                        messaggioErrore = stringaErrore;
                }

                // Null means no error for the requested column; any other column name always gets
                // null.
                return messaggioErrore;
            }
        }
        #endregion


        #endregion
    }



    /// <summary>
    /// Deposito with a Selezionato flag, used as a row of the merge dialog opened by
    /// DepositoVVM.Accorpa.
    /// </summary>
    public class DepositiAccorpabili : Deposito
    {
        #region Proprietà
        public bool Selezionato
        {
            get { return selezionato; }
            set { selezionato = value; OnPropertyChanged("Selezionato"); }
        }
        #endregion

        private bool selezionato;

        public DepositiAccorpabili(Deposito elemento) : base()
        {
            // Values are copied from elemento before Selezionato is set, so every new wrapper
            // starts unselected.
            GestioneDB.CopiaProprieta<Deposito, DepositiAccorpabili>(elemento, this);
            this.Selezionato = false;
        }
    }

    /// <summary>
    /// Activity row loaded by DepositoProvider.GetAttivita; it has no change notification or
    /// validation of its own.
    /// </summary>
    public class Aziendeattivita : ZENRELORModel
    {
        public int Id { get; set; }
        public byte Codice { get; set; }
        public string Descrizione { get; set; }
    }
}
