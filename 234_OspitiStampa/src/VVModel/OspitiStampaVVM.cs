/*
 * Drives the guest list print. The constructor loads facilities, reservations, customers, channels
 * and markets from the provider and fills fixed lists of print types and sort orders with
 * defaults; the filter properties are then edited through bindings. StampaOspiti validates the
 * reference date, asks the provider for guests by passing the whole view model as the filter
 * source, sorts them by the chosen order, and hands them with three header parameters to the
 * OspitiStampaDettaglio.rdlc report, which is either previewed or printed directly. Every property
 * setter raises PropertyChanged for bindings.
 */
using GestioneAnagrafica.Model;
using LibreriaHotel;
using Libreria;
using Libreria.GestioneTabelle;
using Main;
using OspitiStampa.DataAccess;
using OspitiStampa.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

namespace OspitiStampa.VVModel
{
    public class OspitiStampaVVM : System.ComponentModel.INotifyPropertyChanged
    {

        /// <summary>
        /// Stack of user controls shown by the hosting page; the page pushes the print control as
        /// the first entry.
        /// </summary>
        public Stack<UserControl> ListaUC;

        OspitiStampaProvider provider;

        /// <summary>
        /// Filled once in the constructor; its DataLavoro is the working date used as the default
        /// filter date, the upper bound for DataFiltro and the fallback header date.
        /// </summary>
        public LibreriaHotel.Model.Obvitix DatiGeneraliHotel { get; set; }

        // FILTRO
        Strutturericettive strutturafiltro;
        public Strutturericettive StrutturaFiltro
        {
            get { return strutturafiltro; }
            set
            {
                strutturafiltro = value;
                this.OnPropertyChanged("StrutturaFiltro");
            }
        }

        ObservableCollection<Strutturericettive> listastrutture;
        public ObservableCollection<Strutturericettive> ListaStrutture
        {
            get { return listastrutture; }
            set
            {
                listastrutture = value;
                this.OnPropertyChanged("ListaStrutture");
            }
        }

        DateTime? datafiltro;
        public DateTime? DataFiltro
        {
            get { return datafiltro; }
            set
            {
                datafiltro = value;
                this.OnPropertyChanged("DataFiltro");
            }

        }

        ObservableCollection<Clifor> listaclifor;
        public ObservableCollection<Clifor> ListaClifor
        {
            get { return listaclifor; }
            set
            {
                listaclifor = value;
                this.OnPropertyChanged("ListaClifor");
            }
        }

        ObservableCollection<Anagrafica> listaanagrafica;
        public ObservableCollection<Anagrafica> ListaAnagrafica
        {
            get { return listaanagrafica; }
            set
            {
                listaanagrafica = value;
                this.OnPropertyChanged("ListaAnagrafica");
            }
        }

        ObservableCollection<Canali> listacanali;
        public ObservableCollection<Canali> ListaCanali
        {
            get { return listacanali; }
            set
            {
                listacanali = value;
                this.OnPropertyChanged("ListaCanali");
            }
        }

        ObservableCollection<Canali> listamercati;
        public ObservableCollection<Canali> ListaMercati
        {
            get { return listamercati; }
            set
            {
                listamercati = value;
                this.OnPropertyChanged("ListaMercati");
            }
        }

        ObservableCollection<Tabelle> listaprenotazioni;
        public ObservableCollection<Tabelle> ListaPrenotazioni
        {
            get { return listaprenotazioni; }
            set
            {
                listaprenotazioni = value;
                this.OnPropertyChanged("ListaPrenotazioni");
            }
        }

        Tabelle prenotazionefiltro;
        public Tabelle PrenotazioneFiltro
        {
            get { return prenotazionefiltro; }
            set
            {
                prenotazionefiltro = value;
                this.OnPropertyChanged("PrenotazioneFiltro");
            }
        }
        Clifor cliforfiltro;
        public Clifor CliforFiltro
        {
            get { return cliforfiltro; }
            set
            {
                cliforfiltro = value;
                this.OnPropertyChanged("CliforFiltro");
            }
        }
        Canali canalefiltro;
        public Canali CanaleFiltro
        {
            get { return canalefiltro; }
            set
            {
                canalefiltro = value;
                this.OnPropertyChanged("CanaleFiltro");
            }
        }
        ObservableCollection<Tabelle> listaordinestampa;
        public ObservableCollection<Tabelle> ListaOrdineStampa
        {
            get { return listaordinestampa; }
            set
            {
                listaordinestampa = value;
                this.OnPropertyChanged("ListaOrdineStampa");
            }
        }

        string ordinestampa;
        public string OrdineStampa
        {
            get { return ordinestampa; }
            set
            {
                ordinestampa = value;
                this.OnPropertyChanged("OrdineStampa");
            }
        }

        ObservableCollection<Tabelle> listatipistampa;
        public ObservableCollection<Tabelle> ListaTipiStampa
        {
            get { return listatipistampa; }
            set
            {
                listatipistampa = value;
                this.OnPropertyChanged("ListaTipiStampa");
            }
        }

        string tipostampa;
        public string TipoStampa
        {
            get { return tipostampa; }
            set
            {
                tipostampa = value;
                this.OnPropertyChanged("TipoStampa");
            }
        }

        ObservableCollection<OspitiStampa.Model.OspitiStampa> listapresenti;
        public ObservableCollection<OspitiStampa.Model.OspitiStampa> ListaPresenti
        {
            get { return listapresenti; }
            set
            {
                listapresenti = value;
                this.OnPropertyChanged("ListaPresenti");
            }
        }

        DateTime? dataarrivofiltro;
        public DateTime? DataArrivoFiltro
        {
            get { return dataarrivofiltro; }
            set
            {
                dataarrivofiltro = value;
                this.OnPropertyChanged("DataArrivoFiltro");
            }

        }

        int? numeronottifiltro;
        public int? NumeroNottiFiltro
        {
            get { return numeronottifiltro; }
            set
            {
                numeronottifiltro = value;
                this.OnPropertyChanged("NumeroNottiFiltro");
            }

        }

        string camerafiltro;
        public string CameraFiltro
        {
            get { return camerafiltro; }
            set
            {
                camerafiltro = value;
                this.OnPropertyChanged("CameraFiltro");
            }

        }

        string packagenumberfiltro;
        public string PackageNumberFiltro
        {
            get { return packagenumberfiltro; }
            set
            {
                packagenumberfiltro = value;
                this.OnPropertyChanged("PackageNumberFiltro");
            }

        }























        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;

        /// <summary>
        /// The order of steps matters: DatiGeneraliHotel must be loaded before GetPrenotazioni and
        /// DataFiltro, which read its DataLavoro.
        /// </summary>
        public OspitiStampaVVM(OspitiStampaProvider provider)
        {
            this.provider = provider;

            // ricava la data di lavoro
            DatiGeneraliHotel = LibreriaHotel.VarieHotel.GetObviTix();

            // caricamento struture
            ListaStrutture = this.provider.CaricaStrutture();
            // The TUTTE entry is appended at the end, so index 0 below still selects the first
            // loaded facility. With one facility no TUTTE entry is added, and with none
            // ListaStrutture[0] throws ArgumentOutOfRangeException.
            if (ListaStrutture.Count() > 1) ListaStrutture.Add(new Strutturericettive { Id = 0, Descrizione = "TUTTE" });
            StrutturaFiltro = ListaStrutture[0];

            // caricamento tipi stampa
            ListaTipiStampa = new ObservableCollection<Tabelle>();
            // Print type codes: O needs no reference date, C, E and M force room ordering in
            // StampaOspiti, and M is then re-sorted by departure date.
            ListaTipiStampa.Add(new Tabelle { Codice = "O", Descrizione = "Presenti ora" });
            ListaTipiStampa.Add(new Tabelle { Codice = "P", Descrizione = "Presenti la notte del ..." });
            ListaTipiStampa.Add(new Tabelle { Codice = "A", Descrizione = "Arrivati il ..." });
            ListaTipiStampa.Add(new Tabelle { Codice = "C", Descrizione = "Presenti ora per camera" });
            ListaTipiStampa.Add(new Tabelle { Codice = "E", Descrizione = "Presenti ora per camera con addebiti cliente" });
            ListaTipiStampa.Add(new Tabelle { Codice = "M", Descrizione = "Presenti ora per camera con prezzo medio e note" });

            // Reservations are read only here, for the working date at construction time, and are
            // not reloaded when DataFiltro changes.
            ListaPrenotazioni = this.provider.GetPrenotazioni(DatiGeneraliHotel.DataLavoro);

            TipoStampa = ListaTipiStampa[0].Codice;

            // caricamento data filtro
            DataFiltro = DatiGeneraliHotel.DataLavoro;

            ListaClifor = this.provider.GetClifor();

            // The same provider call fills two lists of Canali: code C for channels and code M for
            // markets.
            ListaCanali = this.provider.GetCanali("C");

            ListaMercati = this.provider.GetCanali("M");

            ListaOrdineStampa = new ObservableCollection<Tabelle>();
            ListaOrdineStampa.Add(new Tabelle { Codice = "C", Descrizione = "Camera" });
            ListaOrdineStampa.Add(new Tabelle { Codice = "A", Descrizione = "Alfabetica" });

            OrdineStampa = ListaOrdineStampa[0].Codice;


        }

        /// <summary>
        /// The null-conditional call lets setters run before any view has subscribed, as happens
        /// during the constructor.
        /// </summary>
        protected void OnPropertyChanged(string propertyName)
        {
            PropertyChanged?.Invoke(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
        }

        /// <summary>
        /// Passing an empty printer name always takes the preview branch, so the print button opens
        /// the report viewer rather than printing directly.
        /// </summary>
        public void StampaOspiti()
        {
            StampaOspiti("", 0, false);
        }

        /// <summary>
        /// When validation fails, this shows an error box and returns without printing; otherwise
        /// ListaPresenti is replaced with the sorted guest list before the report is built.
        /// </summary>
        public void StampaOspiti(string nomestampante, short numerocopie, bool swanteprima)
        {
            // Room-based types overwrite the user's sort choice with C, and the setter notifies
            // the view so the selector shows it.
            if (TipoStampa == "C" || TipoStampa == "E" || TipoStampa == "M") OrdineStampa = "C";
            // Every type except O (guests present now) needs a reference date.
            if (TipoStampa != "O" && DataFiltro.IsNullOrZero())
            {
                MessageBox.Show("Impostare la data di riferimento", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;

            }
            // A DataFiltro after the working date is rejected; for example, with a working date of
            // 10 March, a filter of 11 March stops here.
            if (TipoStampa != "O" && DataFiltro > DatiGeneraliHotel.DataLavoro)
            {
                MessageBox.Show("La data di riferimento non può superare la data di lavoro", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;

            }

            // The provider receives the whole view model rather than individual values, so the
            // filter state at this moment is what the query can see.
            ListaPresenti = provider.PrendiOspiti(this);

            // Room order sorts by OrdineCamera, then Camera, then Id; alphabetical order sorts by
            // Nome, then Camera. Each branch builds a new collection, so ListaPresenti raises its
            // change notification again.
            if (OrdineStampa == "C") ListaPresenti = new ObservableCollection<OspitiStampa.Model.OspitiStampa>(ListaPresenti.OrderBy(y => y.OrdineCamera).ThenBy(c => c.Camera).ThenBy(y => y.Id));
            else ListaPresenti = new ObservableCollection<OspitiStampa.Model.OspitiStampa>(ListaPresenti.OrderBy(y => y.Nome).ThenBy(c => c.Camera));

            // For type M the room sort just applied is discarded: guests are re-sorted by
            // DataPartenza, with Camera and Id breaking ties.
            if (TipoStampa == "M") ListaPresenti = new ObservableCollection<OspitiStampa.Model.OspitiStampa>(ListaPresenti.OrderBy(y => y.DataPartenza).ThenBy(c => c.Camera).ThenBy(y => y.Id));

            // The report receives three named parameters: the facility header, the date header and
            // the print type code.
            List<ParametriReport> listaparam = new List<ParametriReport>();
            ParametriReport par = new ParametriReport();
            par.Nome = "Intestazione1";
            // StrutturaFiltro must not be null here; with the TUTTE entry selected, the header
            // reads Struttura ricettiva TUTTE.
            par.Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione;
            listaparam.Add(par);
            par = new ParametriReport();
            par.Nome = "Intestazione2";
            // Only type O can reach this with an empty date, and then the header falls back to the
            // working date.
            if (DataFiltro.IsNullOrZero()) par.Valore = "Elenco ospiti in casa il " + DatiGeneraliHotel.DataLavoro.ToShortDateString();
            else par.Valore = "Elenco ospiti in casa il " + DataFiltro.Value.ToShortDateString();
            listaparam.Add(par);
            par = new ParametriReport();
            // The report gets the print type code so it can change bridator layout for each type.
            par.Nome = "TipoStampa";
            par.Valore = TipoStampa;
            listaparam.Add(par);

            // The report is built once with the sorted list and parameters; the branches below
            // choose only how it is output.
            ElsatixRepo stampaFatture = new ElsatixRepo("OspitiStampa", ListaPresenti, "OspitiStampaDettaglio.rdlc", listaparam);
            if (!string.IsNullOrEmpty(nomestampante))
            {
                // With a printer name, preview still ignores that name and the copy count; only
                // the direct-print branch applies them.
                if (swanteprima)
                {
                    stampaFatture.ShowDialog();
                }
                else
                {
                    stampaFatture.NomeStampante = nomestampante;
                    stampaFatture.NumeroCopie = numerocopie;
                    stampaFatture.StampaDiretta(false);

                }
            }
            else
            {
                stampaFatture.ShowDialog();
            }
        }

    }
}
