/*
 * Groups a Clifor agency with a count, a total and an ObservableCollection of ContoDifferito rows.
 * Each row wraps a Cassa record with a selection flag and four strings. Every setter writes its
 * field and then calls OnPropertyChanged with nameof, so renaming a property keeps the reported
 * name in step. Nothing here derives NumeroConti or ImportoConti from ListaConti, and no call
 * order is required.
 */
using System.Collections.ObjectModel;
using Libreria;

namespace CassaHotel.Model
{
    public class ContiDifferiti : ZENRELORModel
    {
        #region Proprietà e campi

        private Clifor _Agenzia;
        public Clifor Agenzia
        {
            get { return _Agenzia; }
            set
            {
                _Agenzia = value;
                OnPropertyChanged(nameof(Agenzia));
            }
        }

        /// <summary>
        /// NumeroConti and ImportoConti are plain stored values: a list holding 3 rows still
        /// reports 0 and 0m until someone assigns them, and later edits to the list leave them
        /// unchanged.
        /// </summary>
        private int _NumeroConti;
        public int NumeroConti
        {
            get { return _NumeroConti; }
            set
            {
                _NumeroConti = value;
                OnPropertyChanged(nameof(NumeroConti));
            }
        }

        private decimal _ImportoConti;
        public decimal ImportoConti
        {
            get { return _ImportoConti; }
            set
            {
                _ImportoConti = value;
                OnPropertyChanged(nameof(ImportoConti));
            }
        }

        /// <summary>
        /// Only assigning a new collection goes through this setter. Adding or removing rows in the
        /// existing collection is reported by the ObservableCollection's own CollectionChanged
        /// event, not by OnPropertyChanged("ListaConti").
        /// </summary>
        private ObservableCollection<ContoDifferito> _ListaConti;
        public ObservableCollection<ContoDifferito> ListaConti
        {
            get { return (_ListaConti); }
            set
            {
                _ListaConti = value;
                OnPropertyChanged(nameof(ListaConti));
            }
        }
        #endregion
    }

    /// <summary>
    /// The four strings are stored separately from the Conto reference, and nothing here copies
    /// them from it, so they can differ from the Cassa they sit beside.
    /// </summary>
    public class ContoDifferito : ZENRELORModel
    {
        #region Proprietà e campi

        /// <summary>
        /// Selezione starts false as a bool default. Changing it does not touch the parent's
        /// NumeroConti or ImportoConti.
        /// </summary>
        private bool _Selezione;
        public bool Selezione
        {
            get { return _Selezione; }
            set
            {
                _Selezione = value;
                OnPropertyChanged(nameof(Selezione));
            }
        }

        private Cassa _Conto;
        public Cassa Conto
        {
            get { return _Conto; }
            set
            {
                _Conto = value;
                OnPropertyChanged(nameof(Conto));
            }
        }

        private string _PackageNumber;
        public string PackageNumber
        {
            get { return _PackageNumber; }
            set
            {
                _PackageNumber = value;
                OnPropertyChanged(nameof(PackageNumber));
            }
        }

        private string _Voucher;
        public string Voucher
        {
            get { return _Voucher; }
            set
            {
                _Voucher = value;
                OnPropertyChanged(nameof(Voucher));
            }
        }

        private string _Intestazione;
        public string Intestazione
        {
            get { return _Intestazione; }
            set
            {
                _Intestazione = value;
                OnPropertyChanged(nameof(Intestazione));
            }
        }
        private string _DescrizionePrenotazione;
        public string DescrizionePrenotazione
        {
            get { return _DescrizionePrenotazione; }
            set
            {
                _DescrizionePrenotazione = value;
                OnPropertyChanged(nameof(DescrizionePrenotazione));
            }
        }        
        #endregion
    }
}
