/*
 * State holder for an article search control, shaped for WPF binding. Each property except
 * WidthScreen has a backing field and a setter that stores the value and then raises
 * OnPropertyChanged with the property's name. It carries the typed CodiceArticolo and the chosen
 * IdArticolo, a barcode switch, four Visibility switches, a description length, the
 * ArticoliRicerca result list, and IdCliente, IdDeposito, Sezionale and DataOdierna. The
 * constructor sets the starting state, and each setter's string must match its property name
 * exactly for bindings to refresh.
 */
using Libreria;
using System;
using System.Collections.ObjectModel;
using System.Windows;

namespace LibreriaMagazzino.Model
{
    public class ControlloRicercaArticoli:ZENRELORModel
    {
        /// <summary>
        /// Backing fields, one for each notifying property below; iddeposito, sezionale and
        /// swselezionemutipla are never set by the constructor, so they stay null.
        /// </summary>
        private string codicearticolo;
        private int? idarticolo;
        private bool swbarcode;
        private Visibility visibilitabarcode;
        private Visibility visibilitaaggiungi;
        private Visibility visibilitadescrizione;
        private Visibility visibilitamultipla;
        private int lunghezzadescrizione;
        private int? idcliente;
        private DateTime? dataodierna;
        private int? idarticoloprecedente;
        private int? iddeposito;
        private short? sezionale;
        private bool? swselezionemutipla;
        private ObservableCollection<ArticoliRicerca> listaarticoli;
        /// <summary>
        /// Setters have no equality check, so assigning the same value again still raises
        /// PropertyChanged.
        /// </summary>
        public string CodiceArticolo 
        { 
            get
            {
                return codicearticolo; 
            }
            set
            {
                codicearticolo = value;
                OnPropertyChanged("CodiceArticolo");
            }
        }
        public int? IdArticolo
        {
            get
            {
                return idarticolo;
            }
            set
            {
                idarticolo = value;
                OnPropertyChanged("IdArticolo");
            }
        }
        public bool swBarcode
        {
            get
            {
                return swbarcode;
            }
            set
            {
                swbarcode = value;
                OnPropertyChanged("swBarcode");
            }
        }
        /// <summary>
        /// Visibility values come from WPF: Hidden keeps the element's layout space, while
        /// Collapsed would remove it.
        /// </summary>
        public Visibility VisibilitaBarCode
        {
            get
            {
                return visibilitabarcode;
            }
            set
            {
                visibilitabarcode = value;
                OnPropertyChanged("VisibilitaBarCode");
            }
        }
        public Visibility VisibilitaAggiungi
        {
            get
            {
                return visibilitaaggiungi;
            }
            set
            {
                visibilitaaggiungi = value;
                OnPropertyChanged("VisibilitaAggiungi");
            }
        }
        public Visibility VisibilitaDescrizione
        {
            get
            {
                return visibilitadescrizione;
            }
            set
            {
                visibilitadescrizione = value;
                OnPropertyChanged("VisibilitaDescrizione");
            }
        }
        public Visibility VisibilitaMultipla
        {
            get
            {
                return visibilitamultipla;
            }
            set
            {
                visibilitamultipla = value;
                OnPropertyChanged("VisibilitaMultipla");
            }
        }
        /// <summary>
        /// Plain int, so it reads 0 until set; the constructor gives it 400.
        /// </summary>
        public int LunghezzaDescrizione
        {
            get
            {
                return lunghezzadescrizione;
            }
            set
            {
                lunghezzadescrizione = value;
                OnPropertyChanged("LunghezzaDescrizione");
            }
        }
        public int? IdCliente
        {
            get
            {
                return idcliente;
            }
            set
            {
                idcliente = value;
                OnPropertyChanged("IdCliente");
            }
        }
        public DateTime? DataOdierna
        {
            get
            {
                return dataodierna;
            }
            set
            {
                dataodierna = value;
                OnPropertyChanged("DataOdierna");
            }
        }
        public int? IdArticoloPrecedente
        {
            get
            {
                return idarticoloprecedente;
            }
            set
            {
                idarticoloprecedente = value;
                OnPropertyChanged("IdArticoloPrecedente");
            }
        }
        public int? IdDeposito
        {
            get
            {
                return iddeposito;
            }
            set
            {
                iddeposito = value;
                OnPropertyChanged("IdDeposito");
            }
        }
        public short? Sezionale
        {
            get
            {
                return sezionale;
            }
            set
            {
                sezionale = value;
                OnPropertyChanged("Sezionale");
            }
        }
        /// <summary>
        /// The property name keeps bridator spelling; bindings use the same string, so renaming one
        /// means renaming both.
        /// </summary>
        public bool? swSelezioneMutipla
        {
            get
            {
                return swselezionemutipla;
            }
            set
            {
                swselezionemutipla = value;
                OnPropertyChanged("swSelezioneMutipla");
            }
        }
        /// <summary>
        /// Replacing the list notifies through this setter; adding rows to the existing list relies
        /// on ObservableCollection's own events.
        /// </summary>
        public ObservableCollection<ArticoliRicerca> ListaArticoli
        {
            get
            {
                return listaarticoli;
            }
            set
            {
                listaarticoli = value;
                OnPropertyChanged("ListaArticoli");
            }
        }
        /// <summary>
        /// The only property without a backing field or notification, so a view bound to it does
        /// not see later changes.
        /// </summary>
        public double WidthScreen { get; set; }

        /// <summary>
        /// Each assignment goes through the property setters, so constructing the object raises
        /// PropertyChanged once per property set here.
        /// </summary>
        public ControlloRicercaArticoli()
        {
            // Empty string, not null, so code reading CodiceArticolo right after construction can
            // call string methods on it without a null check.
            this.CodiceArticolo = string.Empty;
            this.IdArticolo = null;
            this.swBarcode = false;
            this.WidthScreen = 0;
            // Created here so a bound list has a collection to show before any search fills it.
            this.ListaArticoli = new ObservableCollection<ArticoliRicerca>();            
            // Starting layout: the barcode and description parts visible, the add and
            // multiple-selection parts hidden but still taking space.
            this.VisibilitaBarCode = Visibility.Visible;
            this.VisibilitaAggiungi = Visibility.Hidden;
            this.VisibilitaDescrizione = Visibility.Visible;
            this.VisibilitaMultipla = Visibility.Hidden;
            this.IdCliente = null;
            // DateTime.Now includes the local time of day, not just the date.
            this.DataOdierna = DateTime.Now;
            this.IdArticoloPrecedente = null;
            // 400 is the starting description length; it is set through the property like the
            // others, only without the this prefix.
            LunghezzaDescrizione = 400;
        }
    }
}
