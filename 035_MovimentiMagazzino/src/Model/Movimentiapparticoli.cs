/*
 * Bindable item line of a movement, keyed by IdMovimentiApp. It holds an optional article id,
 * quantity, unit price, three numbered discounts and an amount discount, plus a line type and
 * description. It also links to a due-date item, a warehouse movement and an activity. Its batch
 * rows sit in ListaLotti, an ObservableCollection of Movimentiapplotti, each carrying its own
 * IdMovimentiappArticolo. Setters store the value and notify under the exact property name.
 * IDataErrorInfo validation requires only a non-zero IdMovimentiApp.
 */
using Libreria;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;

namespace MovimentiMagazzino.Model
{
    /// <summary>
    /// Item line of an app movement; bridator batches are held in ListaLotti.
    /// </summary>
    public class Movimentiapparticoli : ZENRELORModel, IDataErrorInfo
    {
        #region ColonneTabella
        private int id;
        /// <summary>
        /// An int, not nullable: 0 is the unset value, and it is exactly what the indexer rejects.
        /// </summary>
        private int idmovimentiapp;
        private Nullable<int> idarticolo;
        /// <summary>
        /// The numeric fields are nullable, so a line can omit them. Nothing in this class
        /// multiplies quantity by price or applies the discounts.
        /// </summary>
        private Nullable<decimal> quantita;
        private Nullable<decimal> prezzounitario;
        private Nullable<decimal> sconto01;
        private Nullable<decimal> sconto02;
        private Nullable<decimal> sconto03;
        private Nullable<decimal> scontoimporto;
        private string tiporigo;
        private string descrizioneriga;
        private Nullable<int> idpartitascadenza;
        private Nullable<int> idmovimentimagazzino;
        /// <summary>
        /// Starts null; a collection must be assigned before batch rows can be added, or the add
        /// throws a NullReferenceException.
        /// </summary>
        private ObservableCollection<Movimentiapplotti> listalotti;
        /// <summary>
        /// Descrizione and IdAttivita sit outside the ColonneTabella region and are not validated.
        /// </summary>
        private string descrizione;
        private Nullable<int> idattivita;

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
        public int IdMovimentiApp
        {
            get
            { return idmovimentiapp; }
            set
            {
                idmovimentiapp = value;
                OnPropertyChanged("IdMovimentiApp");
            }
        }
        public Nullable<int> IdArticolo
        {
            get
            { return idarticolo; }
            set
            {
                idarticolo = value;
                OnPropertyChanged("IdArticolo");
            }
        }

        [CifreIntere(7)]
        [CifreDecimali(5)]
        public Nullable<decimal> Quantita
        {
            get
            { return quantita; }
            set
            {
                quantita = value;
                OnPropertyChanged("Quantita");
            }
        }

        [CifreIntere(8)]
        [CifreDecimali(6)]
        public Nullable<decimal> PrezzoUnitario
        {
            get
            { return prezzounitario; }
            set
            {
                prezzounitario = value;
                OnPropertyChanged("PrezzoUnitario");
            }
        }

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public Nullable<decimal> Sconto01
        {
            get
            { return sconto01; }
            set
            {
                sconto01 = value;
                OnPropertyChanged("Sconto01");
            }
        }

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public Nullable<decimal> Sconto02
        {
            get
            { return sconto02; }
            set
            {
                sconto02 = value;
                OnPropertyChanged("Sconto02");
            }
        }

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public Nullable<decimal> Sconto03
        {
            get
            { return sconto03; }
            set
            {
                sconto03 = value;
                OnPropertyChanged("Sconto03");
            }
        }

        [CifreIntere(4)]
        [CifreDecimali(2)]
        public Nullable<decimal> ScontoImporto
        {
            get
            { return scontoimporto; }
            set
            {
                scontoimporto = value;
                OnPropertyChanged("ScontoImporto");
            }
        }

        [LunghezzaMax(1)]
        public string TipoRigo
        {
            get
            { return tiporigo; }
            set
            {
                tiporigo = value;
                OnPropertyChanged("TipoRigo");
            }
        }

        /// <summary>
        /// The property name keeps bridator capital I; bindings and the notified name must use it as
        /// written.
        /// </summary>
        [LunghezzaMax(50)]
        public string DescrizioneRIga
        {
            get
            { return descrizioneriga; }
            set
            {
                descrizioneriga = value;
                OnPropertyChanged("DescrizioneRIga");
            }
        }
        public Nullable<int> IdPartitaScadenza
        {
            get
            { return idpartitascadenza; }
            set
            {
                idpartitascadenza = value;
                OnPropertyChanged("IdPartitaScadenza");
            }
        }

        public Nullable<int> IdMovimentiMagazzino
        {
            get
            { return idmovimentimagazzino; }
            set
            {
                idmovimentimagazzino = value;
                OnPropertyChanged("IdMovimentiMagazzino");
            }
        }

        #endregion

        #region Errori
        /// <summary>
        /// Always null; only the indexer produces messages, one column at a time.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        public string this[string columnName]
        {
            get
            {
                // IsValid is recomputed on every call, whatever columnName is. For example,
                // IdMovimentiApp 0 queried for "Quantita" returns null but still sets IsValid
                // false.
                IsValid = true;
                string mess = "Campo obbligatorio";
                string Result = null;
                if (IdMovimentiApp == 0)
                {
                    IsValid = false;
                    if (columnName == "IdMovimentiApp") Result = mess;
                }

                return Result;
            }
        }
        #endregion

        /// <summary>
        /// Assigning a new list notifies ListaLotti; additions and removals inside it are reported
        /// by the ObservableCollection itself.
        /// </summary>
        public ObservableCollection<Movimentiapplotti> ListaLotti
        {
            get
            { return listalotti; }
            set
            {
                listalotti = value;
                OnPropertyChanged("ListaLotti");
            }
        }

        public string Descrizione
        {
            get
            { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        public Nullable<int> IdAttivita
        {
            get
            { return idattivita; }
            set
            {
                idattivita = value;
                OnPropertyChanged("IdAttivita");
            }
        }

    }
}
