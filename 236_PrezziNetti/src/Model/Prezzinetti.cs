/*
 * Top of a three-level hierarchy: ListaPeriodi holds Prezzinettiperiodi rows, each row's
 * ListaArticoli holds Prezzinettiarticoli rows, and each of those holds Prezzinettiscaglioni rows
 * in ListaScaglioni. Every property setter stores the value in its backing field and then calls
 * OnPropertyChanged, inherited from ZENRELORModel, with the property's name. Validation runs
 * through IDataErrorInfo. The indexer recomputes the inherited IsValid flag on each call and
 * requires only a non-empty Descrizione.
 */
using Libreria;
using System.Collections.ObjectModel;
using System.ComponentModel;

namespace PrezziNetti.Model
{
    /// <summary>
    /// Header of a net price list, owning bridator validity periods through ListaPeriodi.
    /// </summary>
    public class Prezzinetti : ZENRELORModel, IDataErrorInfo
    {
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

        private short idazienda;
        public short IdAzienda
        {
            get { return idazienda; }
            set
            {
                idazienda = value;
                OnPropertyChanged("IdAzienda");
            }
        }

        private string codicelistino;
        [LunghezzaMax(20)]
        public string CodiceListino
        {
            get { return codicelistino; }
            set
            {
                codicelistino = value;
                OnPropertyChanged("CodiceListino");
            }
        }

        private int? idfornitore;
        public int? IdFornitore
        {
            get { return idfornitore; }
            set
            {
                idfornitore = value;
                OnPropertyChanged("IdFornitore");
            }
        }

        private string descrizione;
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

        private bool swprezziivati;
        public bool swPrezziIvati
        {
            get { return swprezziivati; }
            set
            {
                swprezziivati = value;
                OnPropertyChanged("swPrezziIvati");
            }
        }

        /// <summary>
        /// Always null, so no record-level message is ever reported and all feedback comes from the
        /// indexer.
        /// </summary>
        public string Error { get { return null; } }
        public string this[string columnName]
        {
            get
            {
                // IsValid is reset first and then recomputed from Descrizione whatever column is
                // asked about, so after any call it reflects the whole record. For example, with
                // Descrizione null, asking for CodiceListino returns null but leaves IsValid
                // false, while asking for Descrizione returns the message.
                IsValid = true;
                string msgCampoObbligatorio = "Campo obbligatorio";

                string result = null;

                if (String.IsNullOrEmpty(this.Descrizione))
                {
                    IsValid = false;
                    { if (columnName == "Descrizione") { result = msgCampoObbligatorio; } }
                }

                return result;
            }
        }

        private string ragionprinevane;
        public string? RagionprineVane
        {
            get { return ragionprinevane; }
            set
            {
                ragionprinevane = value;
                OnPropertyChanged("RagionprineVane");
            }
        }

        /// <summary>
        /// Null until assigned. Replacing the collection raises the ListaPeriodi notification,
        /// while adding or removing items raises only the collection's own CollectionChanged.
        /// </summary>
        private ObservableCollection<Prezzinettiperiodi>? listaperiodi;
        public ObservableCollection<Prezzinettiperiodi>? ListaPeriodi
        {
            get { return listaperiodi; }
            set
            {
                listaperiodi = value;
                OnPropertyChanged("ListaPeriodi");
            }
        }

        public Prezzinetti()
        {
            // Assigning through the property rather than the field means a swPrezziIvati
            // notification is already raised during construction.
            this.swPrezziIvati = false;
        }
    }
}
