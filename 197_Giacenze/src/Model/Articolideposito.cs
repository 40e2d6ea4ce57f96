/*
 * Describes an item as held in one depot: the item id, optional size, variant and colour ids with
 * their text, the Deposito object, reorder thresholds, a location and the Giacenze stock records
 * for that pairing. Every setter stores its value and then calls the base OnPropertyChanged with
 * the property name, so bound views refresh one field at a time. Validation goes through
 * IDataErrorInfo and has a single rule, a nonzero IdArticolo. IsValid is rewritten by each indexer
 * query rather than kept in step with assignments.
 */
using System.ComponentModel;
using System.Collections.ObjectModel;
using Libreria;

namespace Giacenze.Model
{
    /// <summary>
    /// Rappresenta un Articolo di uno specifico Produttore, che potrà essere
    /// anche associato ad un Magazzino o ad altre attribbuzioni
    /// </summary>
    public class Articolideposito : Libreria.ZENRELORModel, IDataErrorInfo
    {
        #region Dichiarazione variabili
        /// <summary>
        /// Backing fields; each public setter raises OnPropertyChanged with bridator own name, so
        /// bindings refresh on every assignment.
        /// </summary>
        private int id;
        /// <summary>
        /// Zero here is read by the indexer as a missing item, since an int has no null.
        /// </summary>
        private int idarticolo;
        /// <summary>
        /// Each nullable id sits beside a text field of the same kind, and setting one does not
        /// update the other, so callers fill both.
        /// </summary>
        private int? idtaglia;
        private string taglia;
        private int? idvariante;
        private string variante;
        private int? idcolore;
        private string colore;
        /// <summary>
        /// Holds a Deposito reference rather than a depot id.
        /// </summary>
        private Deposito deposito;
        private decimal? scortaminima;
        private decimal? lottoriordino;
        private string ubicazione;
        private decimal? scortamassimaordini;
        /// <summary>
        /// Starts null, and nothing in this class creates the collection, so callers must assign it
        /// before adding records.
        /// </summary>
        private ObservableCollection<Giacenze> listagiacenze;

        #endregion

        #region Proprietà pubbliche
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public int IdArticolo
        {
            get { return idarticolo; }
            set
            {
                idarticolo = value;
                OnPropertyChanged("IdArticolo");
            }
        }

        public int? IdTaglia
        {
            get { return idtaglia; }
            set
            {
                idtaglia = value;
                OnPropertyChanged("IdTaglia");
            }
        }

        public string Taglia
        {
            get { return taglia; }
            set
            {
                taglia = value;
                OnPropertyChanged("Taglia");
            }
        }

        public int? IdVariante
        {
            get { return idvariante; }
            set
            {
                idvariante = value;
                OnPropertyChanged("IdVariante");
            }
        }

        public string Variante
        {
            get { return variante; }
            set
            {
                variante = value;
                OnPropertyChanged("Variante");
            }
        }

        public int? IdColore
        {
            get { return idcolore; }
            set
            {
                idcolore = value;
                OnPropertyChanged("IdColore");
            }
        }

        public string Colore
        {
            get { return colore; }
            set
            {
                colore = value;
                OnPropertyChanged("Colore");
            }
        }

        public Deposito Deposito
        {
            get { return deposito; }
            set
            {
                deposito = value;
                OnPropertyChanged("Deposito");
            }
        }

        /// <summary>
        /// The digit limits in these attributes are metadata only; the setter below stores any
        /// decimal without checking them.
        /// </summary>
        [CifreIntere(5)]
        [CifreDecimali(5)]
        public decimal? ScortaMinima
        {
            get { return scortaminima; }
            set
            {
                scortaminima = value;
                OnPropertyChanged("ScortaMinima");
            }
        }

        [CifreIntere(5)]
        [CifreDecimali(5)]
        public decimal? LottoRiordino
        {
            get { return lottoriordino; }
            set
            {
                lottoriordino = value;
                OnPropertyChanged("LottoRiordino");
            }
        }

        /// <summary>
        /// The length cap of 50 is likewise not enforced by the setter or by the indexer.
        /// </summary>
        [LunghezzaMax(50)]
        public string Ubicazione
        {
            get { return ubicazione; }
            set
            {
                ubicazione = value;
                OnPropertyChanged("Ubicazione");
            }
        }

        [CifreIntere(5)]
        [CifreDecimali(5)]
        public decimal? ScortaMassimaOrdini
        {
            get { return scortamassimaordini; }
            set
            {
                scortamassimaordini = value;
                OnPropertyChanged("ScortaMassimaOrdini");
            }
        }

        /// <summary>
        /// Collezione di giacenze dell'articolo riferita a questo deposito
        /// </summary>
        public ObservableCollection<Giacenze> ListaGiacenze
        {
            get { return listagiacenze; }
            set
            {
                // Notification fires only when the whole collection is replaced; adding or
                // removing records is signalled by the ObservableCollection's own events.
                listagiacenze = value;
                OnPropertyChanged("ListaGiacenze");
            }
        }
        #region IDataErrorInfo Interface

        public string Error
        {
            // Null means there is no object-level message; field messages come from the indexer.
            get { return null; }
        }
        /// <summary>
        /// Definizione dei campi obbligatori
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // IsValid is reset to true and cleared again below, so it always reflects
                // IdArticolo at the moment of the last query, whichever column was asked. For
                // example, with IdArticolo 0, a query for Ubicazione returns null yet leaves
                // IsValid false.
                IsValid = true;
                string strError = "Campo obbligatorio";
                string retError = null;

                if (this.IdArticolo == 0)
                {
                    IsValid = false;
                    // The message is returned only for the IdArticolo column, so other fields show
                    // no error.
                    if (columnName == "IdArticolo") retError = strError;
                }
                return retError;
            }
        }

        #endregion
        #endregion
    }
}
