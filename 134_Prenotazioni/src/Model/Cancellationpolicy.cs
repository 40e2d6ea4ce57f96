/*
 * Holds a cancellation policy as a bindable record with its period rows, and reports whether it is
 * complete through IDataErrorInfo. Each setter stores the value, then passes the property's name
 * as a literal string to OnPropertyChanged, so a rename must update that string too. The indexer
 * is the only check, and it requires only Descrizione.
 */
using Libreria;
using System.ComponentModel;
using System.Collections.ObjectModel;

namespace Prenotazioni.Model
{
    /// <summary>
    /// Cancellation policy with bridator text and list of periods; only Descrizione is required.
    /// </summary>
    public class Cancellationpolicy : ZENRELORModel, IDataErrorInfo
    {
        private int? id;
        public int? Id
        {
            get
            {
                return id;
            }

            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        private string descrizione;
        /// <summary>
        /// The 50 limit is declared only by the attribute; the setter itself stores any string
        /// unchanged.
        /// </summary>
        [LunghezzaMax(50)]
        public string Descrizione
        {
            get
            {
                return descrizione;
            }

            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }
        private string testo;
        [LunghezzaMax(999)]
        public string Testo
        {
            get
            {
                return testo;
            }

            set
            {
                testo = value;
                OnPropertyChanged("Testo");
            }
        }
        private bool? swobsoleto;
        public bool? swObsoleto
        {
            get
            {
                return swobsoleto;
            }

            set
            {
                swobsoleto = value;
                OnPropertyChanged("swObsoleto");
            }
        }
        private ObservableCollection<Cancellationpolicyperiodi> listaperiodi;
        public ObservableCollection<Cancellationpolicyperiodi> ListaPeriodi
        {
            get
            {
                return listaperiodi;
            }

            set
            {
                listaperiodi = value;
                OnPropertyChanged("ListaPeriodi");
            }
        }

        /// <summary>
        /// Starting with an empty collection lets callers add periods without a null check;
        /// assigning ListaPeriodi later replaces the whole collection instance, not its items.
        /// </summary>
        public Cancellationpolicy()
        {
            ListaPeriodi = new ObservableCollection<Cancellationpolicyperiodi>();
        }
        /// <summary>
        /// Returning null means no object-level error is ever reported; every message comes from
        /// the indexer.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        public string this[string columnName]
        {
            get
            {
                // IsValid is reset and recomputed on every call, whatever column is asked for, so
                // it ends false whenever Descrizione is null or empty; for example, asking for
                // "Testo" with an empty Descrizione returns null but still leaves IsValid false.
                IsValid = true;
                string strMessage = "Campo obbligatorio";
                string rtnMessage = null;

                if (string.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == "Descrizione")
                        rtnMessage = strMessage;
                }

                return rtnMessage;
            }
        }
    }
}
