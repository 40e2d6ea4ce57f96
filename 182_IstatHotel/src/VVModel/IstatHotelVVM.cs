/*
 * Prepares the daily and monthly guest-movement statistics of the selected accommodation structure
 * and turns them into printed C59 forms, local files or web-service submissions, with the format
 * chosen by the structure's province. CaricaDati is the hub: it asks the provider to load foreign
 * and Italian rows for DataCalcolo, then builds DatiModello with totals, filtered and full lists
 * and occupied rooms, and most export paths read that model. Range operations step DataCalcolo,
 * and often DataIstatFiltro, day by day, call CaricaDati and then a per-day writer, so those two
 * properties are shared state that the loops change and some of them restore afterwards. Monthly
 * exports first ask for MeseCorrente and AnnoCorrente through RichiestaMese and then query the
 * provider for the month themselves. Campania and Sicily submissions go to remote services, the
 * Sicilian one in a fixed order: login for a token, arrivals, departures, end of day, logout.
 */
using GestioneAnagrafica.DataAccess;
using IstatHotel.Model;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaHotel.Model;
using LibreriaHotel;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Text;
using Tabelle = Libreria.GestioneTabelle.Tabelle;
using System.Xml;
using System.Xml.Linq;
using System.IO;
using System.Net;
using System.Threading.Tasks;
using System.Windows.Input;
using System;
using System.Windows;
using Main;
using IstatHotel.DataAccess;
using IstatHotel.Sicilia;
using GestioneAnagrafica.Model;
using System.Xml.Serialization;
using System.Reflection;
using System.Windows.Controls;
using LibreriaWS.Models.IstatSinfonia;
using LibreriaWS;
using LibreriaWS.Gies;

namespace IstatHotel.VVModel
{
    /// <summary>
    /// View model bound by the statistics windows; every settable property raises PropertyChanged
    /// with its own name, so bindings refresh whenever a method below reassigns a list or a date,
    /// including the many intermediate values set inside day-by-day loops.
    /// </summary>
    public class IstatHotelVVM : INotifyPropertyChanged
    {
        #region Variabili
        /// <summary>
        /// The single day that daily exports, the C59 print of one day and the Campania functions
        /// act on; the constructor sets it to the work date minus one, and several loops overwrite
        /// it temporarily and then put the saved value back.
        /// </summary>
        DateTime DataIstatfiltro = DateTime.Now;
        public DateTime DataIstatFiltro
        {
            get { return DataIstatfiltro; }
            set { DataIstatfiltro = value; OnPropertyChanged("DataIstatFiltro"); }
        }
        /// <summary>
        /// The day CaricaDati loads and that most writers stamp into their output. Range loops use
        /// this property as their loop variable, so after a loop from day 1 to day 3 it holds day 4
        /// unless the method restores it.
        /// </summary>
        DateTime datacalcolo = DateTime.Now;
        public DateTime DataCalcolo
        {
            get { return datacalcolo; }
            set { datacalcolo = value; OnPropertyChanged("DataCalcolo"); }
        }
        /// <summary>
        /// Start of the range used by the period dialogs; StampaPeriodo, FilePeriodo, DatiPeriodo
        /// and StampaDatiPositano each compute a default before opening their window.
        /// </summary>
        DateTime datainiziofiltro = DateTime.Now;
        public DateTime DataInizioFiltro
        {
            get { return datainiziofiltro; }
            set { datainiziofiltro = value; OnPropertyChanged("DataInizioFiltro"); }
        }
        /// <summary>
        /// End of the same range; it has no initializer, so it stays at DateTime.MinValue until one
        /// of the period methods assigns it.
        /// </summary>
        DateTime datafinefiltro;
        public DateTime DataFineFiltro
        {
            get { return datafinefiltro; }
            set { datafinefiltro = value; OnPropertyChanged("DataFineFiltro"); }
        }
        /// <summary>
        /// Snapshot of one day's figures built by CaricaDati: totals, filtered and full foreign and
        /// Italian lists, structure data and occupied rooms. Writers read it after CaricaDati has
        /// run for the right day.
        /// </summary>
        ModelloIstat datimodello;
        public ModelloIstat DatiModello
        {
            get { return datimodello; }
            set { datimodello = value; OnPropertyChanged("DatiModello"); }
        }
        public event PropertyChangedEventHandler PropertyChanged;

        public Stack<UserControl> ListaUC = new Stack<UserControl>();
        /// <summary>
        /// All database access goes through this provider, received in the constructor; it is never
        /// replaced afterwards.
        /// </summary>
        IstatHotelProvider provider;
        ObservableCollection<Strutturericettive> listastrutture;
        public ObservableCollection<Strutturericettive> ListaStrutture
        {
            get { return listastrutture; }
            set { listastrutture = value;OnPropertyChanged("ListaStrutture"); }
        }
        Strutturericettive strutturacorrente;
        public Strutturericettive StrutturaCorrente
        {
            get { return strutturacorrente; }
            set { strutturacorrente = value;OnPropertyChanged("StrutturaCorrente"); }
        }
        ObservableCollection<Comuni> listacomuni;
        public ObservableCollection<Comuni> ListaComuni
        {
            get { return listacomuni; }
            set { listacomuni = value; OnPropertyChanged("ListaComuni"); }
        }
        /// <summary>
        /// General hotel settings; its DataLavoro is the work date used for default dates and as
        /// the upper bound of valid periods.
        /// </summary>
        public Obvitix DatiGeneraliHotel { get; set; }
        /// <summary>
        /// Foreign rows as returned by the provider after the last load, one DatiIstat per nation
        /// code with arrivals, departures, presences and the guest list.
        /// </summary>
        ObservableCollection<DatiIstat> listastranieri;
        public ObservableCollection<DatiIstat> ListaStranieri
        {
            get { return listastranieri; }
            set { listastranieri = value; OnPropertyChanged("ListaStranieri"); }
        }
        /// <summary>
        /// Italian rows as returned by the provider, one DatiIstat per province plate code;
        /// CaricaDati and the SI/LU branch of FileTelematico replace both lists together.
        /// </summary>
        ObservableCollection<DatiIstat> listaitaliani;
        public ObservableCollection<DatiIstat> ListaItaliani
        {
            get { return listaitaliani; }
            set { listaitaliani = value; OnPropertyChanged("ListaItaliani"); }
        }
        /// <summary>
        /// Guests shown for the row chosen by VediComponenti; CaricaDati replaces it with an empty
        /// collection, so a new load clears the guest panel.
        /// </summary>
        ObservableCollection<DatiIndividualiIstat> listacomponenti;
        public ObservableCollection<DatiIndividualiIstat> ListaComponenti
        {
            get { return listacomponenti; }
            set { listacomponenti = value; OnPropertyChanged("ListaComponenti"); }
        }
        ObservableCollection<DatiIstat> listaperiodo;
        public ObservableCollection<DatiIstat> ListaPeriodo
        {
            get { return listaperiodo; }
            set { listaperiodo = value; OnPropertyChanged("ListaPeriodo"); }
        }
        /// <summary>
        /// Month chosen in the month dialog; RichiestaMese sets it to the month before the work
        /// date before opening the dialog.
        /// </summary>
        int mesecorrente;
        public int MeseCorrente
        {
            get { return mesecorrente; }
            set { mesecorrente = value;OnPropertyChanged("MeseCorrente"); }
        }
        /// <summary>
        /// Year that goes with MeseCorrente; both are read together by the monthly exports to build
        /// the first and last day of the month.
        /// </summary>
        int annocorrente;
        public int AnnoCorrente
        {
            get { return annocorrente; }
            set { annocorrente = value;OnPropertyChanged("AnnoCorrente"); }
        }
        /// <summary>
        /// When true, CaricaDati regroups the filtered Italian rows of DatiModello from provinces
        /// into regions.
        /// </summary>
        bool swstampaperregione;
        public bool swStampaPerRegione
        {
            get { return swstampaperregione; }
            set { swstampaperregione = value; OnPropertyChanged("swStampaPerRegione"); }
        }
        #endregion
        #region Variabili WS
        /// <summary>
        /// Choices of the Campania functions dialog, filled in the constructor with four codes: C,
        /// D, R and E.
        /// </summary>
        ObservableCollection<Tabelle> listafunzioni;
        public ObservableCollection<Tabelle> ListaFunzioni
        {
            get { return listafunzioni; }
            set { listafunzioni = value; OnPropertyChanged("ListaFunzioni"); }
        }
        /// <summary>
        /// Code of the function picked in the functions dialog; AltreFunzioniCampania resets it to
        /// C before showing the dialog and switches on it afterwards.
        /// </summary>
        string tipofunzione;
        public string TipoFunzione
        {
            get { return tipofunzione; }
            set { tipofunzione = value; OnPropertyChanged("TipoFunzione"); }
        }
        /// <summary>
        /// Value of the Authorization header returned by the Sicilian login; SenddataSicilia stores
        /// it and sends it back on every call made with swauth set.
        /// </summary>
        string tokenSicilia;
        /// <summary>
        /// Sicilian user code and password are filled by provider.GetDatiStruttura at the start of
        /// FileRegioneSicilia and used by login, logout and the end-of-day message.
        /// </summary>
        string codiceutente;
        string password;

        /// <summary>
        /// Base address of the Sicilian service; SenddataSicilia appends the operation path to it,
        /// such as auth/login or stay/addfrompms.
        /// </summary>
        private const string endpointsicilia = "https://osservatorioturistico.regione.sicilia.it/webapi/api/";
        #endregion

        /// <summary>
        /// Order matters here: the structures must be loaded and the current one chosen before
        /// CaricaDati, which reads StrutturaCorrente.Id and DataCalcolo.
        /// </summary>
        public IstatHotelVVM(IstatHotelProvider provider)
        {
            this.provider = provider;
            ListaComuni = RicercaComuneProvider.ListaComuni;
            DatiGeneraliHotel = VarieHotel.GetObviTix();
            ListaStrutture = this.provider.CaricaStrutture();
            // Defaults to the first structure; an empty list makes this indexer throw, so at least
            // one structure is required.
            StrutturaCorrente = ListaStrutture[0];
            // Replaces the default with the globally selected structure, but only when that id is
            // set and is present in the loaded list.
            if (!InfoGlobali.IdStrutturaRicettivaCorrente.IsNullOrZero() && ListaStrutture.FirstOrDefault(x => x.Id == InfoGlobali.IdStrutturaRicettivaCorrente) != null) 
                StrutturaCorrente=ListaStrutture.First(x => x.Id == InfoGlobali.IdStrutturaRicettivaCorrente);
            // The default working day is the day before the work date; DataCalcolo is copied from
            // it so the first load uses the same day.
            DataIstatFiltro = DatiGeneraliHotel.DataLavoro.AddDays(-1);
            DataCalcolo = DataIstatFiltro;
            CaricaDati(true);
            // The function codes are fixed here; AltreFunzioniCampania handles the same four codes
            // in its switch.
            ListaFunzioni = new ObservableCollection<Tabelle>();
            ListaFunzioni.Add(new Tabelle() { Codice = "C", Descrizione = "CHECK INVIO" });
            ListaFunzioni.Add(new Tabelle() { Codice = "D", Descrizione = "RICERCA DATA" });
            ListaFunzioni.Add(new Tabelle() { Codice = "R", Descrizione = "REINVIO" });
            ListaFunzioni.Add(new Tabelle() { Codice = "E", Descrizione = "ELIMINA INVIO" });
            TipoFunzione = "C";
        }
        /// <summary>
        /// Raises PropertyChanged only when a handler is attached.
        /// </summary>
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
        /// <summary>
        /// Loads the day in DataCalcolo for StrutturaCorrente and rebuilds DatiModello; swdettaglio
        /// is handed to the provider unchanged. Returns false, leaving the previous lists and model
        /// untouched, when the provider load fails, and true otherwise.
        /// </summary>
        internal bool CaricaDati(bool swdettaglio)
        {
            // On failure nothing below runs, so callers that check the result can stop before
            // reading stale data.
            if (!provider.CaricaDati(StrutturaCorrente.Id,DataCalcolo,swdettaglio))
                return false;
            ListaStranieri = provider.ListaStranieri();
            ListaItaliani = provider.ListaItaliani();
             DatiModello = new ModelloIstat();
            // Printable heading with zero-padded parts; for the 7th of month 3 it reads Anno
            // followed by the four-digit year, Mese 03 and Giorno 07, separated by five spaces.
            DatiModello.DataModello = "Anno " + DataCalcolo.Year.ToString("0000") + "     Mese " + DataCalcolo.Month.ToString("00") + "     Giorno " + DataCalcolo.Day.ToString("00");
            DatiModello.Arrivati = ListaStranieri.Select(x => x.Arrivi).Sum()+ ListaItaliani.Select(x => x.Arrivi).Sum();
            DatiModello.Partiti = ListaStranieri.Select(x => x.Partenze).Sum() + ListaItaliani.Select(x => x.Partenze).Sum();
            DatiModello.Presenti = ListaStranieri.Select(x => x.Presenze).Sum() + ListaItaliani.Select(x => x.Presenze).Sum();
            // Presences of the previous night are derived rather than loaded: with 10 present
            // tonight, 3 departed and 4 arrived, 10 + 3 - 4 gives 9, and Totale below becomes 9 +
            // 4 = 13.
            DatiModello.RiportoPrecedente = DatiModello.Presenti + DatiModello.Partiti - DatiModello.Arrivati;
            DatiModello.Totale = DatiModello.RiportoPrecedente + DatiModello.Arrivati;
            DatiModello.Comune = StrutturaCorrente.ComuneSede;
            DatiModello.TipoEsercizio = StrutturaCorrente.TipoEsercizio;
            DatiModello.Denominazione = StrutturaCorrente.Descrizione;
            DatiModello.Categoria = StrutturaCorrente.Categoria;
            DatiModello.StranieriArrivati = ListaStranieri.Select(x => x.Arrivi).Sum();
            DatiModello.StranieriPartiti = ListaStranieri.Select(x => x.Partenze).Sum();
            DatiModello.ItalianiArrivati = ListaItaliani.Select(x => x.Arrivi).Sum();
            DatiModello.ItalianiPartiti = ListaItaliani.Select(x => x.Partenze).Sum();
            // The display lists keep only rows with some arrival or departure, while the Completa
            // lists keep every row, including those with presences only; the C59 print, Campania
            // and Liguria read the full lists.
            DatiModello.ListaStranieri = new ObservableCollection<DatiIstat>(ListaStranieri.Where(x => x.Arrivi != 0 || x.Partenze != 0));
            DatiModello.ListaItaliani = new ObservableCollection<DatiIstat>(ListaItaliani.Where(x => x.Arrivi != 0 || x.Partenze != 0));
            DatiModello.ListaStranieriCompleta = new ObservableCollection<DatiIstat>(ListaStranieri);
            DatiModello.ListaItalianiCompleta = new ObservableCollection<DatiIstat>(ListaItaliani);
            int totlettidisponibili = 0;
                    int totcamere = 0;
                    int totcamereoccupate = 0;
            // The first out value is total rooms and the second occupied rooms in this call; only
            // the occupied count is stored in the model.
            provider.CalcolaDisponibilita(StrutturaCorrente.Id, DataCalcolo, out totcamere, out totcamereoccupate, out totlettidisponibili);
            DatiModello.CamereOccupate = totcamereoccupate;
            // Regional grouping rebuilds only the filtered Italian list; the full Italian list
            // keeps its province rows.
            if (swStampaPerRegione)
            {
                DatiModello.TipoItaliani = "REGIONE";
                var dati = new ObservableCollection<DatiIstat>(this.DatiModello.ListaItaliani);
                this.DatiModello.ListaItaliani = new ObservableCollection<DatiIstat>();
                foreach (var item in dati)
                {
                    // Goes from plate code to province to region; First throws if a plate or
                    // region id is not found in the provider's lists.
                    var idregione = RicercaComuneProvider.ListaProvince.First(x => x.CodiceAuto == item.Codice).IdRegione;
                    var regione = RicercaComuneProvider.ListaRegioni.First(x => x.Id == idregione).Descrizione;
                    // Region rows are keyed by the two-digit region id, so id 5 becomes 05 and all
                    // provinces of that region merge into it.
                    var elemento = DatiModello.ListaItaliani.FirstOrDefault(x => x.Codice == idregione.ToString("00"));
                    if (elemento == null) { 
                        elemento = new DatiIstat();
                        elemento.Codice = idregione.ToString("00");
                        elemento.Descrizione = regione;
                        this.DatiModello.ListaItaliani.Add(elemento);
                    }
                        // Only arrivals and departures are summed into the region row; presences
                        // are not carried over. Two provinces of one region with 2 and 3 arrivals
                        // give a single row with 5.
                        elemento.Arrivi += item.Arrivi;
                    elemento.Partenze += item.Partenze;
                }

            }
            // A fresh empty collection, so guests shown for the previous day do not stay on
            // screen.
            ListaComponenti = new ObservableCollection<DatiIndividualiIstat>();
            return true;
        }
        /// <summary>
        /// Prints the C59 form of the single day in DataIstatFiltro.
        /// </summary>
        internal void StampaModello()
        {
            StampaIstatc59(DataIstatFiltro, DataIstatFiltro);
        }
        /// <summary>
        /// Proposes a print range and opens the period window tagged Stampa, which shares this view
        /// model and its filter dates.
        /// </summary>
        internal void StampaPeriodo()
        {
             WPFIstatHotelPeriodo wind = new WPFIstatHotelPeriodo(this);
            wind.Tag = "Stampa";
            DataFineFiltro = DatiGeneraliHotel.DataLavoro.AddDays(-1);
            // The last day already printed this year decides the start: none means 1 January of
            // the end year, otherwise the day after it.
            var ultima = provider.UltimaDataStampata(StrutturaCorrente, DataFineFiltro.Year);
            if (ultima == null)
                DataInizioFiltro = new DateTime(DataFineFiltro.Year, 1, 1);
            else
                DataInizioFiltro = ultima.Value.AddDays(1);
                // The start is capped at the work date, so a last print dated on or after it
                // cannot push the start into the future.
                if (DataInizioFiltro > DatiGeneraliHotel.DataLavoro)
                DataInizioFiltro = DatiGeneraliHotel.DataLavoro;
            // Keeps the range non-empty: if the start ended up after the end, the end moves to the
            // start and the range covers one day.
            if (DataFineFiltro < DataInizioFiltro)
                DataFineFiltro = DataInizioFiltro;
            // The window is modal; whatever it triggers, such as StampaModelli, runs with the
            // filter dates set above.
            wind.ShowDialog();
        }
        /// <summary>
        /// Proposes a range for generating daily files and opens the period window tagged
        /// FilePeriodo.
        /// </summary>
        internal void FilePeriodo()
        {
            WPFIstatHotelPeriodo wind = new WPFIstatHotelPeriodo(this);
            wind.Tag = "FilePeriodo";
            DataInizioFiltro = DatiGeneraliHotel.DataLavoro.AddDays(-1);
            // Campania structures with an API key, in provinces NA, SA, CE, AV or BN, take their
            // start from the last day already on the remote portal.
            if (!string.IsNullOrEmpty(StrutturaCorrente.ApiKeyInvioIstat) && (StrutturaCorrente.ProvinciaSede == "NA" || StrutturaCorrente.ProvinciaSede == "SA" || StrutturaCorrente.ProvinciaSede == "CE" || StrutturaCorrente.ProvinciaSede == "AV" || StrutturaCorrente.ProvinciaSede == "BN"))
            {
                // The async call runs on the thread pool and .Result blocks until it ends, so the
                // UI thread waits without the awaited continuation needing it.
                var risultato = Task.Run(async () => await Sender.IstatSinfoniaUltimaMovimentazione(StrutturaCorrente.CUSR,StrutturaCorrente.ApiKeyInvioIstat)).Result;
                // The reply date is read as ddMMyyyy: characters 0-1 day, 2-3 month, 4-7 year,
                // then one day is added so a portal day of the 15th proposes the 16th. An empty
                // reply uses a fixed start date instead.
                if (string.IsNullOrEmpty(risultato.dataUltimaRilevazione))
                    DataInizioFiltro = new DateTime(2025,5,1);
                else 
                    DataInizioFiltro = new DateTime(Convert.ToInt16(risultato.dataUltimaRilevazione.Substring(4, 4)), Convert.ToInt16(risultato.dataUltimaRilevazione.Substring(2, 2)), Convert.ToInt16(risultato.dataUltimaRilevazione.Substring(0,2))).AddDays(1);
            }
            // The end is always the day before the work date, whatever the start became.
            DataFineFiltro = DatiGeneraliHotel.DataLavoro.AddDays(-1);
            wind.ShowDialog();
        }
        /// <summary>
        /// Generates the daily output for every day from DataInizioFiltro to DataFineFiltro.
        /// </summary>
        internal void FileTelematicoPeriodo()
        {
            // Campania structures send the whole range in one request instead of one file per day.
            if (!string.IsNullOrEmpty(StrutturaCorrente.ApiKeyInvioIstat) && (StrutturaCorrente.ProvinciaSede == "NA" || StrutturaCorrente.ProvinciaSede == "SA" || StrutturaCorrente.ProvinciaSede == "CE" || StrutturaCorrente.ProvinciaSede == "AV" || StrutturaCorrente.ProvinciaSede == "BN"))
            {
                // The range is sent as a normal submission, not a resubmission.
                InvioDatiRegioneCampania(DataInizioFiltro, DataFineFiltro, LibreriaWS.Sender.TipoOperazioneSinfonia.INVIO);

            }
            else
            {
                    // The previous cursor is saved so it can be restored once the loop ends.
                    Cursor cur = Mouse.OverrideCursor;
                    Mouse.OverrideCursor = Cursors.Wait;
                    // DataIstatFiltro is saved here and restored after the loop, because each
                    // daily file takes bridator name and record dates from it.
                    DateTime dataoriginaliniziofine = DataIstatFiltro;
                ObservableCollection<ModelloIstatC59G> listamodelli = new ObservableCollection<ModelloIstatC59G>();
                    // DataCalcolo is the loop variable and is left one day past DataFineFiltro
                    // when the loop finishes.
                    for (DataCalcolo = DataInizioFiltro; DataCalcolo <= DataFineFiltro; DataCalcolo = DataCalcolo.AddDays(1))
                    {
                        DataIstatFiltro = DataCalcolo;
                        // Closed days produce no file and no load.
                        if (!provider.GiornoChiusura(StrutturaCorrente.Id, DataCalcolo))
                        {
                            // The load must come first because FileTelematico reads DatiModello
                            // and DataIstatFiltro for the day.
                            CaricaDati(true);
                            // Passing true suppresses the per-file message and the portal prompt,
                            // which are shown once after the loop.
                            FileTelematico("",true);
                        }
                    } Mouse.OverrideCursor = cur;
                // DataIstatFiltro is restored after the cursor; DataCalcolo is not restored.
                DataIstatFiltro = dataoriginaliniziofine;
                // Without a configured portal address only an end message appears; otherwise the
                // user may open the address.
                if (string.IsNullOrEmpty(StrutturaCorrente.UrlIstat))
                        MessageBox.Show("Fine generazione", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                    else
                    {
                        if (MessageBox.Show("Vuoi collegarti al sito dell'ISTAT?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No)
                            return;
                        Varie.ProcessStart(StrutturaCorrente.UrlIstat);
                    }
                }
        }
        /// <summary>
        /// Builds the C59 report rows for every open day in the range and shows them in one report;
        /// the range must end on or before the work date and stay inside one year.
        /// </summary>
        private void StampaIstatc59(DateTime datainizio, DateTime datafine)
        {
            // Both numbering codes are needed by ControlloNumerazione and the numbering calls
            // below; zero in either stops the print.
            if (StrutturaCorrente.CodiceAzienda == 0 || StrutturaCorrente.CodiceAttivita == 0)
            {
                MessageBox.Show("Mancano parametri numerazione!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            // Rejects a reversed range and any end beyond the work date.
            if (datafine < datainizio || datafine > DatiGeneraliHotel.DataLavoro)
            {
                MessageBox.Show("Periodo non valido!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            // Numbering is per year, so a range across a year change is refused.
            if (datafine.Year != datainizio.Year)
            {
                MessageBox.Show("Le date devono appartenere allo stesso anno!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            Cursor cur = Mouse.OverrideCursor;
            Mouse.OverrideCursor = Cursors.Wait;
            // One collection collects the rows of all days, each day identified by its
            // progressivo.
            ObservableCollection<ModelloIstatC59G> listamodelli = new ObservableCollection<ModelloIstatC59G>();
            // Uses DataCalcolo as loop variable, so the property is left one day after datafine.
            for (DataCalcolo = datainizio; DataCalcolo <= datafine; DataCalcolo = DataCalcolo.AddDays(1))
            {
                if (!provider.GiornoChiusura(StrutturaCorrente.Id, DataCalcolo))
                {
                    // Loads without detail; only the full lists and totals are used here.
                    CaricaDati(false);
                    // Zero from the numbering check means a probable numbering gap; the user can
                    // stop or continue.
                    int progressivo = provider.ControlloNumerazione(DataCalcolo, StrutturaCorrente);
                    if (progressivo == 0)
                    {
                        if (MessageBox.Show("Probabile errore nella numerazione! Proseguo?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                            return;
                        // On continuing, the next C59 number is taken and registered under C59U
                        // with a document number of the three-digit day of year plus 1: day 45
                        // gives 0451.
                        progressivo = Varie.GetNumerazione("C59", StrutturaCorrente.CodiceAzienda, StrutturaCorrente.CodiceAttivita, DataCalcolo.Year, (short)0, "", true);
                        string numdocumento = DataCalcolo.DayOfYear.ToString("000") + "1";
                        Varie.PutNumerazione("C59U", StrutturaCorrente.CodiceAzienda, StrutturaCorrente.CodiceAttivita, DataCalcolo.Year, (short)0, numdocumento, progressivo);
                    }
                    // The number goes into the model so the rows created for this day by
                    // Crearigamodello inherit it.
                    DatiModello.Progressivo = progressivo;
                    int contatore = 1;
                    int rigo = 0;
                    // Foreign and Italian entries share rows: the foreign branch fills the Nazione
                    // columns and the Italian branch the Provincia columns. With 3 foreign and 5
                    // Italian rows the loop creates 5 rows, the first 3 holding both sides.
                    while ((contatore <= DatiModello.ListaStranieriCompleta.Count) || (contatore <= DatiModello.ListaItalianiCompleta.Count))
                    {
                        rigo++;
                        ModelloIstatC59G modello;
                        if (contatore <= DatiModello.ListaStranieriCompleta.Count)
                        {
                            // A row of this day whose Nazione is still empty is reused before a
                            // new one is created, so the two sides fill the same rows top down.
                            modello = listamodelli.FirstOrDefault(x => x.Progressivo == progressivo && string.IsNullOrEmpty(x.Nazione));
                            if (modello == null)
                                modello = Crearigamodello(listamodelli, datacalcolo);
                            modello.Nazione = DatiModello.ListaStranieriCompleta[contatore - 1].Descrizione;
                            modello.NazioneArrivati = DatiModello.ListaStranieriCompleta[contatore - 1].Arrivi;
                            modello.NazionePartiti = DatiModello.ListaStranieriCompleta[contatore - 1].Partenze;
                            modello.NazionePresenti = DatiModello.ListaStranieriCompleta[contatore - 1].Presenze;
                            // Previous-night figure per nation, from the same formula as the
                            // totals: 6 present, 2 departed, 1 arrived gives 7.
                            modello.NazionePresentiPrecedenti = modello.NazionePresenti + modello.NazionePartiti - modello.NazioneArrivati;

                        }
                        if (contatore <= DatiModello.ListaItalianiCompleta.Count)
                        {
                            // Same pairing for the Italian side: the first row of this day with an
                            // empty Provincia is filled.
                            modello = listamodelli.FirstOrDefault(x => x.Progressivo == progressivo && string.IsNullOrEmpty(x.Provincia));
                            if (modello == null)
                                modello = Crearigamodello(listamodelli, datacalcolo);
                            modello.Provincia = DatiModello.ListaItalianiCompleta[contatore - 1].Descrizione;
                            modello.ProvinciaArrivati = DatiModello.ListaItalianiCompleta[contatore - 1].Arrivi;
                            modello.ProvinciaPartiti = DatiModello.ListaItalianiCompleta[contatore - 1].Partenze;
                            modello.ProvinciaPresenti = DatiModello.ListaItalianiCompleta[contatore - 1].Presenze;
                            modello.ProvinciaPresentiPrecedenti = modello.ProvinciaPresenti + modello.ProvinciaPartiti - modello.ProvinciaArrivati;
                        }
                        contatore++;
                    }
                    // rigo counts the rows produced for the day; blank rows with the same heading
                    // data are added up to 25, so the 5-row example above gets rows 6 to 25.
                    while (rigo < 25)
                    {
                        rigo++;
                        listamodelli.Add(new ModelloIstatC59G { DataModello = datacalcolo, Progressivo = DatiModello.Progressivo, CamereOccupate = DatiModello.CamereOccupate, Comune = DatiModello.Comune, Denominazione = DatiModello.Denominazione, Rigo = rigo });
                    }
                }
            }
            Mouse.OverrideCursor = cur;
            // The collected rows are handed to the report viewer with the C59 layout; the dialog
            // is modal.
            ElsatixRepo elsatix = new ElsatixRepo("IstatHotel", listamodelli, "ModelloC59G.rdlc");
            elsatix.ShowDialog();
        }
        /// <summary>
        /// Adds 25 blank rows numbered 1 to 25 that carry only the day's heading data.
        /// </summary>
        private void Crearighemodello(ObservableCollection<ModelloIstatC59G> listamodelli, DateTime datacalcolo)
        {
            for (int contatore = 1; contatore <= 25; contatore++)
                listamodelli.Add(new ModelloIstatC59G { DataModello = datacalcolo, Progressivo = DatiModello.Progressivo, CamereOccupate = DatiModello.CamereOccupate, Comune = DatiModello.Comune, Denominazione = DatiModello.Denominazione, Rigo = contatore });
        }
        /// <summary>
        /// Creates one row with the current model's heading data and appends it; Rigo is the
        /// collection size plus one, so after 25 rows of an earlier day the next row gets 26.
        /// </summary>
        private ModelloIstatC59G Crearigamodello(ObservableCollection<ModelloIstatC59G> listamodelli, DateTime datacalcolo)
        {
            ModelloIstatC59G modello = new ModelloIstatC59G { DataModello = datacalcolo, Progressivo = DatiModello.Progressivo, CamereOccupate = DatiModello.CamereOccupate, Comune = DatiModello.Comune, Denominazione = DatiModello.Denominazione,Rigo=listamodelli.Count()+1 };
            listamodelli.Add(modello);
            return modello;
        }
        /// <summary>
        /// Prints the range held in the filter dates, typically from the period window.
        /// </summary>
        internal void StampaModelli()
        {
            StampaIstatc59(DataInizioFiltro, DataFineFiltro);
        }
        /// <summary>
        /// Daily export for the current day, showing the final message or portal prompt.
        /// </summary>
        internal void FileTelematico()
        {
            FileTelematico("",false);
        }
        /// <summary>
        /// Chooses the export by the structure's province code. minori set to MINORI selects the
        /// monthly file for the default group, and swnosito set to true suppresses the final
        /// message and portal prompt of the default daily text file.
        /// </summary>
        internal void FileTelematico(string minori,bool swnosito)
        {
            switch (StrutturaCorrente.ProvinciaSede)
            {
                // These province groups all use the same monthly export, which asks for a month
                // first.
                case "PZ":
                case "MT":
                    FileMensileRegioneGies();
                    break;
                case "CS":
                case "CZ":
                case "RC":
                case "KR":
                case "VV":
                    FileMensileRegioneGies();
                    break;
                case "TO":
                case "VC":
                case "NO":
                case "CN":
                case "AT":
                case "AL":
                case "BI":
                case "VB":
                    FileMensileRegioneGies();
                    break;
                case "RM":
                case "VT":
                case "RI":
                case "LT":
                case "FR":
                    FileMensileRegioneGies();
                    break;
                // FI and these provinces use the monthly export that submits directly to the web
                // service.
                case "FI":
                case "SS":
                case "NU":
                case "CA":
                case "OR":
                case "OT":
                case "OG":
                case "VS":
                case "CI":
                case "SU":
                    FileMensileRegioneGiesWS();
                    break;
                // SI and LU load the chosen month with guest detail and send one XML message per
                // group of guests.
                case "SI":
                case "LU":
                    if (RichiestaMese())
                    {
                        // Both lists are reloaded for the month, replacing the daily lists that
                        // CaricaDati set.
                        provider.CaricaDatiRicestat(StrutturaCorrente.Id, MeseCorrente, AnnoCorrente, true);
                        ListaStranieri = provider.ListaStranieri();
                        ListaItaliani = provider.ListaItaliani();
                        FileRicestat();
                    }
                    break;
                // Liguria-style XML file of the current day, with monthly availability totals.
                case "GE":
                case "SV":
                case "IM":
                case "SP":
                    FileRegioneLiguria();
                    break;
                // Sicilian provinces submit the day to the regional service.
                case "AG":
                case "CL":
                case "CT":
                case "EN":
                case "ME":
                case "PA":
                case "RG":
                case "SR":
                case "TP":
                    FileRegioneSicilia();                    break;
                // Semicolon-separated daily text file with ISO and prefixed province codes.
                case "UD":
                case "GO":
                case "TS":
                case "PN":
                    FileRegioneFVG();
                    break;
                // Comma-separated daily text file built with the provider's own nation codes.
                case "TN":
                    FileProvinciaTrento();
                    break;
                // Any other province: the MINORI flag wins, then the Campania submission, then the
                // older Salerno rules, and otherwise a daily text file.
                default:
                    if (minori == "MINORI")
                    {
                        FileMensileComuneMinori();
                    }
                    else if (!string.IsNullOrEmpty(StrutturaCorrente.ApiKeyInvioIstat) && (StrutturaCorrente.ProvinciaSede == "NA" || StrutturaCorrente.ProvinciaSede == "SA" || StrutturaCorrente.ProvinciaSede == "CE" || StrutturaCorrente.ProvinciaSede == "AV" || StrutturaCorrente.ProvinciaSede == "BN"))
                    {
                        // Sends only the current day as a normal submission.
                        InvioDatiRegioneCampania(DataIstatFiltro, DataIstatFiltro, LibreriaWS.Sender.TipoOperazioneSinfonia.INVIO);
                    }
                    else if ((StrutturaCorrente.ProvinciaSede == "SA" && DataIstatFiltro.Year <= 2017) && string.IsNullOrEmpty(StrutturaCorrente.CodiceInvioIstat))
                    {
                        // For SA up to year 2017 a submission code is required; without it the
                        // export stops here.
                        MessageBox.Show("Manca codice invio ISTAT!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        return;
                    }
                    else if (StrutturaCorrente.ProvinciaSede == "SA" && DataIstatFiltro.Year <= 2017 && StrutturaCorrente.CodiceInvioIstat.Length == 13 && StrutturaCorrente.CodiceInvioIstat.Substring(12, 1) == "T")
                    {
                        // A 13-character SA code ending in T selects the monthly Salerno text
                        // file.
                        FileMensileProvinciaSalerno();
                    }
                    else
                    {
                        // Province data are needed to turn plate codes into numeric province codes
                        // in the records.
                        var province = RicercaComuneProvider.GetProvince();
                        // Files go under the Telematici\IstatC59 folder of the shared server
                        // folder, in a subfolder per structure when more than one structure
                        // exists.
                        string cartella = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\Telematici\IstatC59";
                        if (ListaStrutture.Count() > 1)
                            cartella += @"\" + StrutturaCorrente.Descrizione;
                        // For two licence codes the database name picks an extra subfolder,
                        // keeping files of different databases apart.
                        if (InfoGlobali.LicenzaUso == "846")
                        {
                            if (InfoGlobali.DatabaseCorrente == "BRAVIRIA")
                                cartella += @"\Angelina";
                            else
                                cartella += @"\Club";
                        }
                        if (InfoGlobali.LicenzaUso == "662")
                        {
                            if (InfoGlobali.DatabaseCorrente == "DB")
                                cartella += @"\Campeggio";
                            else
                                cartella += @"\Neffola";
                        }
                        // One file per day named from DataIstatFiltro, such as 20240307.TXT;
                        // StreamWriter overwrites an existing file of the same day.
                        string file = cartella + @"\" + DataIstatFiltro.ToString("yyyyMMdd") + ".TXT";
                        if (!Directory.Exists(cartella))
                            Directory.CreateDirectory(cartella);
                        StreamWriter sw = new StreamWriter(file);
                        string record = string.Empty;
                        string virgolette = "\"";
                        int totlettidisponibili = 0;
                        int totcamere = 0;
                        int totcamereoccupate = 0;
                        // PG and TR get a readable report; every other province in this branch
                        // gets semicolon records.
                        switch (StrutturaCorrente.ProvinciaSede)
                        {
                            case "PG":
                            case "TR":
                                // The second out value, held here in totcamere, is the one printed
                                // below as occupied rooms.
                                provider.CalcolaDisponibilita(StrutturaCorrente.Id, DataCalcolo, out totcamereoccupate, out totcamere, out totlettidisponibili);
                                sw.WriteLine(StrutturaCorrente.Descrizione);
                                sw.WriteLine("");
                                sw.WriteLine("Presenti notte precedente  " + DatiModello.RiportoPrecedente.ToString("00000"));
                                sw.WriteLine("Arrivati                   " + DatiModello.Arrivati.ToString("00000"));
                                sw.WriteLine("Totale                     " + DatiModello.Totale.ToString("00000"));
                                sw.WriteLine("Partiti                    " + DatiModello.Partiti.ToString("00000"));
                                sw.WriteLine("Presenti nella notte       " + DatiModello.Presenti.ToString("00000"));
                                sw.WriteLine("CAMERE OCCUPATE=" + totcamere.ToString("000"));
                                sw.WriteLine("ARRIVATI E PARTITI DEL GIORNO " + DataCalcolo.ToString("dd-MM-yyyy"));
                                sw.WriteLine("");
                                // Fixed-width table: a 5-wide code, a 35-wide name, then arrivals
                                // and departures as five digits, each field closed by a bar.
                                sw.WriteLine("Provenienza                              |ARR. |PAR. |");
                                foreach (DatiIstat item in DatiModello.ListaStranieri)
                                {
                                    Comuni nazione = ListaComuni.First(x => x.CodiceCatastale == item.Codice);
                                    // Nations are written with the code the provider maps for this
                                    // format rather than the cadastral code.
                                    var codiceturismatico = provider.GetNazioneTurismatica(item.Codice);

                                    // A nation with 2 arrivals and no departures ends its line
                                    // with 00002|00000|.
                                    record = Libreria.FunzioniStringhe.PadRight(codiceturismatico, 5) + "|" + Libreria.FunzioniStringhe.PadRight(nazione.Descrizione, 35) + "|" + item.Arrivi.ToString("00000") + "|" + item.Partenze.ToString("00000") + "|";
                                    sw.WriteLine(record);
                                }
                                foreach (DatiIstat item in DatiModello.ListaItaliani)
                                {
                                    Province provincia = province.First(x => x.CodiceAuto == item.Codice);
                                    record = Libreria.FunzioniStringhe.PadRight(provincia.CodiceAuto, 5) + "|" + Libreria.FunzioniStringhe.PadRight(provincia.Descrizione, 35) + "|" + item.Arrivi.ToString("00000") + "|" + item.Partenze.ToString("00000") + "|";
                                    sw.WriteLine(record);
                                }
                                break;
                            // Each record is date;nation;province;arrivals;departures;rooms, with
                            // 0 in the unused nation or province field.
                            default:
                                // The occupied-room count must appear on exactly one record, the
                                // last one: the last Italian row if any, else the last foreign
                                // row, else a new empty-movement row copied from the first entry
                                // with presences, Italian first. With 7 rooms, no Italian movement
                                // and 2 foreign rows, the second foreign row carries 7.
                                if (DatiModello.CamereOccupate != 0)
                                {
                                    if (DatiModello.ListaItaliani.Count() == 0)
                                    {
                                        if (DatiModello.ListaStranieri.Count() != 0)
                                            DatiModello.ListaStranieri.Last().CamereOccupate = DatiModello.CamereOccupate;
                                        else
                                        {
                                            // The full lists are searched here because the
                                            // filtered ones are empty; the added row has no
                                            // arrivals or departures, only the room count.
                                            var primo = ListaItaliani.FirstOrDefault(x => x.Presenze != 0);
                                            if (primo != null)
                                                DatiModello.ListaItaliani.Add(new DatiIstat { Codice = primo.Codice, CamereOccupate = DatiModello.CamereOccupate });
                                            else
                                            {
                                                primo = ListaStranieri.FirstOrDefault(x => x.Presenze != 0);
                                                if (primo != null)
                                                    DatiModello.ListaStranieri.Add(new DatiIstat { Codice = primo.Codice, CamereOccupate = DatiModello.CamereOccupate });
                                            }
                                        }
                                    }
                                    else
                                        DatiModello.ListaItaliani.Last().CamereOccupate = DatiModello.CamereOccupate;
                                }
                                foreach (DatiIstat item in DatiModello.ListaStranieri)
                                {
                                    string codicenazione = item.Codice;
                                    // One foreign code is rewritten to another before the lookup,
                                    // so both export under the same nation.
                                    if (codicenazione == "Z400")
                                        codicenazione = "Z114";
                                    Comuni nazione = ListaComuni.First(x => x.CodiceCatastale == codicenazione);
                                    // Example record for a day with 3 arrivals, 1 departure and no
                                    // rooms attached: the date as ddMMyyyy, the nation's numeric
                                    // code, 0, 3, 1, 0, ended by a bare newline rather than the
                                    // platform line ending.
                                    record = DataIstatFiltro.ToString("ddMMyyyy") + ";" + nazione.CodiceIstat.ToString() + ";0;" + item.Arrivi.ToString() + ";" + item.Partenze.ToString() + ";" + item.CamereOccupate.ToString() + "\n";
                                    sw.Write(record);
                                }
                                foreach (DatiIstat item in DatiModello.ListaItaliani)
                                {
                                    Province provincia = province.First(x => x.CodiceAuto == item.Codice);
                                    // Italian records put 0 in the nation field and the
                                    // three-digit province code, so 15 becomes 015.
                                    record = DataIstatFiltro.ToString("ddMMyyyy") + ";0;" + provincia.CodiceIstat.ToString("000") + ";" + item.Arrivi.ToString() + ";" + item.Partenze.ToString() + ";" + item.CamereOccupate.ToString() + "\n";
                                    sw.Write(record);
                                }
                                break;
                        }
                        // The writer is closed before any message so the file is complete when the
                        // user opens the portal.
                        sw.Close();
                        // Period runs pass true and get a single message after all days instead.
                        if (!swnosito)
                        {
                            if (string.IsNullOrEmpty(StrutturaCorrente.UrlIstat))
                                MessageBox.Show("File generato correttamente", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                            else
                            {
                                if (MessageBox.Show("Vuoi collegarti al sito dell'ISTAT?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No)
                                    return;
                                Varie.ProcessStart(StrutturaCorrente.UrlIstat);
                            }
                        }
                    }
                    break;
            }

        }

        /// <summary>
        /// Builds one movement request covering every day of the range and sends it with the
        /// structure's CUSR and API key; tipooperazione decides between first submission and
        /// resubmission.
        /// </summary>
        private void InvioDatiRegioneCampania(DateTime dataIstatInizio, DateTime dataIstatFine,LibreriaWS.Sender.TipoOperazioneSinfonia tipooperazione)
        {
            // The question reads as confirming the submission or the resubmission, followed by one
            // date or a from-to range.
            string titolowindow = "Confermi " + (LibreriaWS.Sender.TipoOperazioneSinfonia.INVIO==tipooperazione ? "l'" : "il re") + "invio dei dati ";
            if (dataIstatInizio == dataIstatFine)
                titolowindow += " del " + dataIstatInizio.ToShortDateString();
            else
                titolowindow += " dal " + dataIstatInizio.ToShortDateString() + " al " + dataIstatFine.ToShortDateString();
            // Answering No cancels before anything is loaded or sent.
            if (MessageBox.Show(titolowindow, InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No)
                return;
            Cursor cur = Mouse.OverrideCursor;
            Mouse.OverrideCursor = Cursors.Wait;
            // DataIstatFiltro is saved because the loop sets it to each day; it is restored on
            // every exit path.
            DateTime dataappo = DataIstatFiltro;
            var province = RicercaComuneProvider.GetProvince();
            MovimentazioneRequest movimentazione = new MovimentazioneRequest();
            movimentazione.giornate = new List<Giornate>();
            ObservableCollection<ModelloIstatC59G> listamodelli = new ObservableCollection<ModelloIstatC59G>();
            // DataCalcolo is the loop variable, so it ends one day after dataIstatFine.
            for (DataCalcolo = dataIstatInizio; DataCalcolo <= dataIstatFine; DataCalcolo = DataCalcolo.AddDays(1))
            {
                DataIstatFiltro = DataCalcolo;
                // A failed load aborts the whole request: nothing is sent and the cursor and date
                // are restored.
                if (!CaricaDati(true))
                {
                    Mouse.OverrideCursor = cur;
                    DataIstatFiltro = dataappo;
                    return;
                }
                Giornate giornata = new Giornate();
                giornata.dataRilevazione = DataCalcolo.ToString("ddMMyyyy");
                // Closed days are still included, marked as closed, with whatever the load
                // returned.
                if (provider.GiornoChiusura(StrutturaCorrente.Id, DataCalcolo))
                    giornata.strutturaChiusa = true;
                giornata.camereOccupate = DatiModello.CamereOccupate;
                giornata.movimentazioni = new List<Movimentazioni>();
                foreach (var item in DatiModello.ListaStranieriCompleta)
                {
                    Movimentazioni movimentazioni = new Movimentazioni();
                    // The nation's numeric code comes from the municipality list via the cadastral
                    // code; First throws if the code is missing.
                    Comuni nazione = ListaComuni.First(x => x.CodiceCatastale == item.Codice);
                    movimentazioni.codiceNazione = nazione.CodiceIstat.ToString("000");
                    // Previous-night presences per nation: 5 present, 2 departed, 3 arrived gives
                    // 4.
                    movimentazioni.presentiNottePrecedente = item.Presenze + item.Partenze - item.Arrivi;
                    movimentazioni.arrivi = item.Arrivi;
                    movimentazioni.partenze = item.Partenze;
                    giornata.movimentazioni.Add(movimentazioni);
                }
                foreach (var item in DatiModello.ListaItalianiCompleta)
                {
                    Province provincia = province.First(x => x.CodiceAuto == item.Codice);
                    Movimentazioni movimentazioni = new Movimentazioni();
                    // Provinces are sent by their numeric code in three digits, so 63 becomes 063.
                    movimentazioni.codiceProvincia = provincia.CodiceIstat.ToString("000");
                    movimentazioni.presentiNottePrecedente = item.Presenze + item.Partenze - item.Arrivi;
                    movimentazioni.arrivi = item.Arrivi;
                    movimentazioni.partenze = item.Partenze;
                    giornata.movimentazioni.Add(movimentazioni);
                }
                movimentazione.giornate.Add(giornata);
            }
           // One blocking call sends all days together; the reply carries an outcome flag and an
           // error text.
           var risultato = Task.Run(async () => await LibreriaWS.Sender.IstatSinfoniaInviaMovimentazione(StrutturaCorrente.CUSR, StrutturaCorrente.ApiKeyInvioIstat, tipooperazione, movimentazione)).Result;
            // The service's error text is shown as it is; success gives a fixed confirmation.
            if (!risultato.esito)
                MessageBox.Show(risultato.errore);
            else
                MessageBox.Show("Invio effettuato correttamente!");
            Mouse.OverrideCursor = cur;
            DataIstatFiltro = dataappo;
        }
        /// <summary>
        /// Shows the Campania functions dialog and runs the chosen function on DataIstatFiltro.
        /// </summary>
        internal void AltreFunzioniCampania()
        {
            TipoFunzione = "C";
            WPFIstatHotelFunzioni wpffun = new WPFIstatHotelFunzioni(this);
            wpffun.ShowDialog();
            // Only an explicit false result cancels; a dialog closed without a result still runs
            // the chosen function.
            if (wpffun.DialogResult.HasValue && !wpffun.DialogResult.Value) return;
            switch (TipoFunzione) {
                // Loads the day first so CheckInvio compares the portal with fresh local figures
                // for the same day.
                case "C":
                    DataCalcolo = DataIstatFiltro;
                    CaricaDati(true);
                    CheckInvio();
                    break;
                    // Moves the working day to the day after the last one present on the portal,
                    // parsed as ddMMyyyy plus one day, or to a fixed start when the portal has
                    // none, then loads it.
                    case "D":
                    var risultato = Task.Run(async () => await LibreriaWS.Sender.IstatSinfoniaUltimaMovimentazione(StrutturaCorrente.CUSR,StrutturaCorrente.ApiKeyInvioIstat)).Result;
                    if (string.IsNullOrEmpty(risultato.dataUltimaRilevazione))
                        DataIstatFiltro = new DateTime(2025, 5, 1);
                    else
                        DataIstatFiltro = new DateTime(Convert.ToInt16(risultato.dataUltimaRilevazione.Substring(4, 4)), Convert.ToInt16(risultato.dataUltimaRilevazione.Substring(2, 2)), Convert.ToInt16(risultato.dataUltimaRilevazione.Substring(0, 2))).AddDays(1);
                    DataCalcolo = DataIstatFiltro;
                    MessageBox.Show("Data impostata a " + DataIstatFiltro.ToShortDateString(),InfoGlobali.TitoloMessaggio,MessageBoxButton.OK,MessageBoxImage.Information);
                    CaricaDati(true);
                    break;
                // Deletes on the portal the shown day and every later day after confirmation; the
                // answer is not inspected and the end message always appears.
                case "E":
                    if (MessageBox.Show("Confermi la cancellazione dei dati del " + DataIstatFiltro.ToShortDateString() + " e di tutti i giorni successivi?",InfoGlobali.TitoloMessaggio,MessageBoxButton.YesNo,MessageBoxImage.Question,MessageBoxResult.No) == MessageBoxResult.No )
                        return;
                    var risposta = Task.Run(async () => await LibreriaWS.Sender.CancellaMovimentazione(StrutturaCorrente.CUSR, StrutturaCorrente.ApiKeyInvioIstat, DataIstatFiltro)).Result;
                    MessageBox.Show("Fine cancellazione", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                    break; 
                    // Reloads the day and sends it again as a resubmission, through the same
                    // confirmation as a first submission.
                    case "R":
                    DataCalcolo = DataIstatFiltro;
                    CaricaDati(true);
                    InvioDatiRegioneCampania(DataCalcolo, DataCalcolo, LibreriaWS.Sender.TipoOperazioneSinfonia.REINVIO);
break;
            }
        }

        /// <summary>
        /// Compares the portal's figures for DataIstatFiltro with the full lists in DatiModello and
        /// shows every difference found, or a clean message.
        /// </summary>
        internal void CheckInvio()
        {
            string risposta = string.Empty;
            var risultato = Task.Run(async () => await LibreriaWS.Sender.IstatSinfoniaRecuperaMovimentazione(StrutturaCorrente.CUSR, StrutturaCorrente.ApiKeyInvioIstat, DataIstatFiltro)).Result;
            // A null reply or a first day without movements counts as no data on the portal.
            if (risultato==null || risultato.giornate[0].movimentazioni.Count==0)
                MessageBox.Show("Nessun dato sul portale!");
            else { 
            var province = RicercaComuneProvider.GetProvince();
            foreach (var movimento in risultato.giornate[0].movimentazioni)
            {
                    // Entries with a province code are Italian; the others carry a nation code.
                    if (movimento.codiceProvincia != null)
                    {
                        // The portal's province code is matched numerically, so 063 and 63 find
                        // the same province.
                        var provincia = province.First(x => x.CodiceIstat == Convert.ToInt16(movimento.codiceProvincia));
                        var datiprovincia = DatiModello.ListaItalianiCompleta.FirstOrDefault(x => x.Codice == provincia.CodiceAuto);
                        if (datiprovincia == null)
                            risposta += "Provincia non trovata:" + movimento.codiceProvincia + " " + provincia.Descrizione + Environment.NewLine;
                        else
                        {
                            // Marking the row lets the final loops list local rows that the portal
                            // lacks.
                            datiprovincia.Verificato = true;
                            // For each entry only the first differing figure is reported:
                            // arrivals, else departures, else previous-night presences.
                            if (datiprovincia.Arrivi != movimento.arrivi)
                                risposta += "Arrivi provincia:" + movimento.codiceProvincia + " " + provincia.Descrizione + " portale:" + movimento.arrivi.ToString() + " effettivi:" + datiprovincia.Arrivi.ToString() + Environment.NewLine;
                            else if (datiprovincia.Partenze != movimento.partenze)
                                risposta += "Partenze provincia:" + movimento.codiceProvincia + " " + provincia.Descrizione + " portale:" + movimento.partenze.ToString() + " effettivi:" + datiprovincia.Partenze.ToString() + Environment.NewLine;
                            else if (datiprovincia.Presenze + datiprovincia.Partenze - datiprovincia.Arrivi != movimento.presentiNottePrecedente)
                                risposta += "Presenti notte precedente provincia:" + movimento.codiceProvincia + " " + provincia.Descrizione + " portale:" + movimento.presentiNottePrecedente.ToString() + " effettivi:" + (datiprovincia.Presenze + datiprovincia.Partenze - datiprovincia.Arrivi).ToString() + Environment.NewLine;
                        }
                    }
                    else
                    {
                        // Nation and municipality numeric codes are kept in one list, so the match
                        // also requires a cadastral code starting with Z, the prefix this file
                        // uses for foreign states.
                        var nazione = ListaComuni.First(x => x.CodiceIstat==Convert.ToInt16(movimento.codiceNazione) && x.CodiceCatastale.StartsWith("Z"));
                        var datinazione = DatiModello.ListaStranieriCompleta.FirstOrDefault(x => x.Codice == nazione.CodiceCatastale);
                        if (datinazione == null)
                            risposta += "Nazione non trovata:" + movimento.codiceNazione + " " + nazione.Descrizione + Environment.NewLine;
                        else
                        {
                            datinazione.Verificato = true;
                            if (datinazione.Arrivi != movimento.arrivi)
                                risposta += "Arrivi Nazione:" + movimento.codiceNazione + " " + nazione.Descrizione+" portale:"+movimento.arrivi.ToString()+" effettivi:"+datinazione.Arrivi.ToString() + Environment.NewLine;
                            else if (datinazione.Partenze != movimento.partenze)
                                risposta += "Partenze Nazione:" + movimento.codiceNazione + " " + nazione.Descrizione + " portale:" + movimento.partenze.ToString() + " effettivi:" + datinazione.Partenze.ToString() + Environment.NewLine;
                            else if (datinazione.Presenze + datinazione.Partenze - datinazione.Arrivi != movimento.presentiNottePrecedente)
                                risposta += "Presenti notte precedente Nazione:" + movimento.codiceNazione + " " + nazione.Descrizione + " portale:" + movimento.presentiNottePrecedente.ToString() + " effettivi:" + (datinazione.Presenze + datinazione.Partenze - datinazione.Arrivi).ToString() + Environment.NewLine;
                        }
                    }
            }
                // Rows never marked were not in the portal reply; they are listed after the
                // mismatches.
                foreach (var item in DatiModello.ListaItalianiCompleta.Where(x => !x.Verificato))
                    risposta += "Provincia mancante nei dati del portale " + item.Descrizione + Environment.NewLine;
                foreach (var item in DatiModello.ListaStranieriCompleta.Where(x => !x.Verificato))
                    risposta += "Nazione mancante nei dati del portale " + item.Descrizione + Environment.NewLine;
                if (!string.IsNullOrEmpty(risposta))
                    MessageBox.Show(risposta);
                else
                    MessageBox.Show("Check completato senza anomalie!");
            }
        }
        /// <summary>
        /// Builds and sends one XML message per guest group found in the month's lists, saving each
        /// to the statistics folder first.
        /// </summary>
        private void FileRicestat()
        {
            #region Dati Comuni
            // Tax parameters drive the optional tax element of each guest.
            Parametritassasoggiorno ParametriTassaSoggiorno = LibreriaHotel.DataAccess.LibreriaHotelProvider.GetParametriTassaSoggiorno(StrutturaCorrente.Id);
            // Collects every guest group id from both lists; Union removes duplicates, so a group
            // with Italian and foreign guests yields one message.
            List<int> listagruppi = ListaItaliani.SelectMany(italiani => italiani.Lista, (italiani, datiita) => datiita.IdGruppo).Union(ListaStranieri.SelectMany(stranieri => stranieri.Lista, (stranieri, datistr) => datistr.IdGruppo)).ToList();
            foreach (var idgruppo in listagruppi)
            {
                // Same folder rule as the daily files: a subfolder per structure when there are
                // several.
                string cartella = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\Telematici\IstatC59";
                if (ListaStrutture.Count() > 1)
                    cartella += @"\" + StrutturaCorrente.Descrizione;
                if (!Directory.Exists(cartella))
                    Directory.CreateDirectory(cartella);
                // Year, month and group id are joined unpadded, so month 3 with group 12 gives the
                // year followed by 312.xml.
                string path = cartella + @"\" + AnnoCorrente.ToString() + MeseCorrente.ToString() + idgruppo.ToString();
                    path += ".xml";

                string hotelcode = string.Empty;
                string hotelpassword = string.Empty;
                // Hotel code and password read from the structure go into the second Source.
                provider.GetDatiStruttura(StrutturaCorrente.Id, ref hotelcode, ref hotelpassword);

                XmlDocument xmlDoc = new XmlDocument();

                // Root element of the message; it is appended to the document at the end, after
                // all children are built.
                XmlNode reservations = xmlDoc.CreateElement("MTO_SchedineRQ");

                XmlNode pos = xmlDoc.CreateElement("POS");

                // First Source with its RequestorID: Type 4 with fixed ID and password values.
                XmlNode source = xmlDoc.CreateElement("Source");
                pos.AppendChild(source);

                XmlNode requestorID = xmlDoc.CreateElement("RequestorID");

                XmlAttribute requestorIDtyp = xmlDoc.CreateAttribute("Type");
                requestorIDtyp.Value = "4";

                XmlAttribute requestorIDid = xmlDoc.CreateAttribute("ID");
                requestorIDid.Value = "<RICESTAT_REQUESTOR_ID>";

                XmlAttribute requestorIDmessagepsw = xmlDoc.CreateAttribute("MessagePassword");
                requestorIDmessagepsw.Value = "<RICESTAT_MESSAGE_PASSWORD>";

                // Second Source: Type 10 with the structure's code and password.
                XmlNode source2 = xmlDoc.CreateElement("Source");
                pos.AppendChild(source2);

                XmlNode requestorID2 = xmlDoc.CreateElement("RequestorID");

                XmlAttribute requestorIDtyp2 = xmlDoc.CreateAttribute("Type");
                requestorIDtyp2.Value = "10";

                XmlAttribute requestorIDid2 = xmlDoc.CreateAttribute("ID");
                requestorIDid2.Value = hotelcode;

                XmlAttribute requestorIDmessagepsw2 = xmlDoc.CreateAttribute("MessagePassword");
                requestorIDmessagepsw2.Value = hotelpassword;


                requestorID.Attributes.Append(requestorIDtyp);
                requestorID.Attributes.Append(requestorIDid);
                requestorID.Attributes.Append(requestorIDmessagepsw);

                requestorID2.Attributes.Append(requestorIDtyp2);
                requestorID2.Attributes.Append(requestorIDid2);
                requestorID2.Attributes.Append(requestorIDmessagepsw2);

                source.AppendChild(requestorID);
                source2.AppendChild(requestorID2);

                reservations.AppendChild(pos);
                #endregion

                // The structure code is repeated as CodiceEsercizio on the insertion element that
                // holds the group.
                XmlNode reservation = xmlDoc.CreateElement("InserimentoAlloggiati");
                XmlAttribute Reservationid = xmlDoc.CreateAttribute("CodiceEsercizio");
                Reservationid.Value = hotelcode;
                reservation.Attributes.Append(Reservationid);
                XmlNode guestCounts = xmlDoc.CreateElement("Gruppo");
                XmlAttribute GuestCountsId = xmlDoc.CreateAttribute("IdGruppo");
                GuestCountsId.Value = idgruppo.ToString();
                guestCounts.Attributes.Append(GuestCountsId);

                // rigo counts guests written in this message across Italians and foreigners, so
                // only the first guest of the file gets TipoAlloggiato 17 and all others 19.
                int rigo = 0;

                // Selects the Italian rows that contain at least one guest of this group; every
                // guest of such a row is then written.
                foreach (var italiani in ListaItaliani.Where(x => x.Lista.FirstOrDefault(y => y.IdGruppo == idgruppo) != null))
                {
                    ObservableCollection<DatiIndividualiIstat> listaitaliani = new ObservableCollection<DatiIndividualiIstat>(italiani.Lista);
                    foreach (var case1 in listaitaliani)
                    {
                        #region 1
                        XmlNode guestCount = xmlDoc.CreateElement("Ospite");
                        XmlAttribute GuestCountsId1 = xmlDoc.CreateAttribute("Id");
                        XmlAttribute GuestCountsId2 = xmlDoc.CreateAttribute("TipoAlloggiato");
                        // Guest id is the component id followed by a fixed suffix.
                        GuestCountsId1.Value = case1.IdPrenotazioniComponenti.ToString()+"_CALTADEX";
                        GuestCountsId2.Value = rigo==0 ? "17" : "19";
                        guestCount.Attributes.Append(GuestCountsId1);
                        // Attributes are appended as Id, IdCamera, TipoAlloggiato, and that is the
                        // order they serialize in.
                        XmlAttribute GuestCountsId3 = xmlDoc.CreateAttribute("IdCamera");
                        GuestCountsId3.Value = case1.Camera;
                        guestCount.Attributes.Append(GuestCountsId3);
                        guestCount.Attributes.Append(GuestCountsId2);
                        XmlNode guestCountsCount = xmlDoc.CreateElement("DataDiArrivo");
                        guestCountsCount.InnerText = case1.DataArrivo.ToString("yyyy-MM-dd");
                        guestCount.AppendChild(guestCountsCount);
                        XmlNode guestCountsCount2 = xmlDoc.CreateElement("DataDiPartenza");
                        // The departure date comes from DataPartenzaRicestat, not from the
                        // nullable DataPartenza tested below.
                        guestCountsCount2.InnerText = case1.DataPartenzaRicestat.ToString("yyyy-MM-dd");
                        guestCount.AppendChild(guestCountsCount2);
                        #endregion
                        XmlNode GuestProvenance = xmlDoc.CreateElement("Provenienza");
                        // Italian guests give provenance as a municipality code, its province
                        // derived from it and the fixed state code held in the attribute.
                        XmlNode dataprovenance = xmlDoc.CreateElement("Italia");
                        XmlAttribute requestprov = xmlDoc.CreateAttribute("CodiceComune");
                        XmlAttribute requestprov2 = xmlDoc.CreateAttribute("Provincia");
                        XmlAttribute requestprov3 = xmlDoc.CreateAttribute("Stato");
                        requestprov.Value = RicercaComuneProvider.FormaCodiceComune(case1.CodiceComune);
                        // The province attribute is the first six characters of the formatted
                        // municipality code.
                        requestprov2.Value = requestprov.Value.Substring(0, 6);
                        requestprov3.Value = "100000100";
                        dataprovenance.Attributes.Append(requestprov);
                        dataprovenance.Attributes.Append(requestprov2);
                        dataprovenance.Attributes.Append(requestprov3);
                        GuestProvenance.AppendChild(dataprovenance);
                        guestCount.AppendChild(GuestProvenance);
                        // Sex is written as 1 for M and 2 for any other non-empty value, and left
                        // out when empty.
                        if (!string.IsNullOrEmpty(case1.Sesso))
                        {
                            XmlNode guestComposition = xmlDoc.CreateElement("Sesso");
                            guestComposition.InnerText = case1.Sesso == "M" ? "1" : "2";
                            guestCount.AppendChild(guestComposition);
                        }
                        if (case1.DataNascita != null)
                        {
                            XmlNode guestCountsCount2b = xmlDoc.CreateElement("DataDiNascita");
                            guestCountsCount2b.InnerText = case1.DataNascita.Value.ToString("yyyy-MM-dd");
                            guestCount.AppendChild(guestCountsCount2b);
                        }
                        // The birth element is always added; it stays empty when the birthplace is
                        // unknown, and a Z-prefixed code gives a foreign state instead of a
                        // municipality.
                        XmlNode placeofbirth = xmlDoc.CreateElement("Nascita");
                        if (!string.IsNullOrEmpty(case1.LuogoNascita))
                        {
                            if (case1.LuogoNascita.StartsWith("Z"))
                            {
                                XmlNode dataprovenance2 = xmlDoc.CreateElement("Estero");
                                XmlAttribute requestprov4 = xmlDoc.CreateAttribute("Stato");
                                requestprov4.Value = RicercaComuneProvider.FormaCodiceStato(case1.LuogoNascita);
                                dataprovenance2.Attributes.Append(requestprov4);
                                placeofbirth.AppendChild(dataprovenance2);
                            }
                            else
                            {
                                XmlNode dataprovenance2 = xmlDoc.CreateElement("Italia");
                                XmlAttribute requestprov5 = xmlDoc.CreateAttribute("CodiceComune");
                                XmlAttribute requestprov6 = xmlDoc.CreateAttribute("Provincia");
                                XmlAttribute requestprov7 = xmlDoc.CreateAttribute("Stato");
                                dataprovenance2.Attributes.Append(requestprov5);
                                dataprovenance2.Attributes.Append(requestprov6);
                                dataprovenance2.Attributes.Append(requestprov7);
                                requestprov7.Value = "100000100";
                                requestprov5.Value = RicercaComuneProvider.FormaCodiceComune(case1.LuogoNascita);
                                requestprov6.Value = requestprov5.Value.Substring(0, 6);
                                placeofbirth.AppendChild(dataprovenance2);
                            }
                        }
                        guestCount.AppendChild(placeofbirth);
                        // Citizenship falls back to the same fixed state code used for Italian
                        // provenance when none is recorded.
                        XmlNode CittadinanzaNodo = xmlDoc.CreateElement("Cittadinanza");
                        XmlAttribute CittadinanzaDati = xmlDoc.CreateAttribute("Stato");
                        if (string.IsNullOrEmpty(case1.Cittadinanza))
                            CittadinanzaDati.Value = "100000100";
                        else
                            CittadinanzaDati.Value = RicercaComuneProvider.FormaCodiceStato(case1.Cittadinanza);
                        CittadinanzaNodo.Attributes.Append(CittadinanzaDati);
                        guestCount.AppendChild(CittadinanzaNodo);
                        // Tourism type, transport and booking type are always sent as 1.
                        XmlNode campistat = xmlDoc.CreateElement("CampiStatistici");
                        XmlNode tipoturismo = xmlDoc.CreateElement("TipoTurismo");
                        tipoturismo.InnerText = "1";
                        XmlNode mezzotrasporto = xmlDoc.CreateElement("MezzoDiTrasporto");
                        mezzotrasporto.InnerText = "1";
                        XmlNode tiporicestat = xmlDoc.CreateElement("TipoPrenotazione");
                        tiporicestat.InnerText = "1";
                        campistat.AppendChild(tipoturismo);
                        campistat.AppendChild(mezzotrasporto);
                        campistat.AppendChild(tiporicestat);
                        guestCount.AppendChild(campistat);
                        #region 2
                        // Tax data need a departure date to count nights, so guests still in house
                        // get none.
                        if (case1.DataPartenza != null) { 

                        impostaTassaRicestat(case1,ParametriTassaSoggiorno, xmlDoc, guestCount);
                        }
                        guestCounts.AppendChild(guestCount);
                        #endregion

                        rigo++;
                    }
                }

                // Same construction for foreign rows, differing in provenance, which is a foreign
                // state derived from the row guest's CodiceComune.
                foreach (var italiani in ListaStranieri.Where(x => x.Lista.FirstOrDefault(y => y.IdGruppo == idgruppo) != null))
                {
                    ObservableCollection<DatiIndividualiIstat> listastranieri = new ObservableCollection<DatiIndividualiIstat>(italiani.Lista);
                    foreach (var case1 in listastranieri)
                    {
                        #region 1
                        XmlNode guestCount = xmlDoc.CreateElement("Ospite");
                        XmlAttribute GuestCountsId1 = xmlDoc.CreateAttribute("id");
                        XmlAttribute GuestCountsId2 = xmlDoc.CreateAttribute("TipoAlloggiato");
                        GuestCountsId1.Value = case1.IdPrenotazioniComponenti.ToString()+"_CALTADEX";
                        GuestCountsId2.Value = rigo==0 ? "17" : "19";
                        guestCount.Attributes.Append(GuestCountsId1);
                        XmlAttribute GuestCountsId3 = xmlDoc.CreateAttribute("IdCamera");
                        GuestCountsId3.Value = case1.Camera;
                        guestCount.Attributes.Append(GuestCountsId3);
                        guestCount.Attributes.Append(GuestCountsId2);
                        XmlNode guestCountsCount = xmlDoc.CreateElement("DataDiArrivo");
                        guestCountsCount.InnerText = case1.DataArrivo.ToString("yyyy-MM-dd");
                        guestCount.AppendChild(guestCountsCount);
                        XmlNode guestCountsCount2 = xmlDoc.CreateElement("DataDiPartenza");
                        guestCountsCount2.InnerText = case1.DataPartenzaRicestat.ToString("yyyy-MM-dd");
                        guestCount.AppendChild(guestCountsCount2);
                        #endregion
                        XmlNode GuestProvenance = xmlDoc.CreateElement("Provenienza");
                        XmlNode dataprovenance = xmlDoc.CreateElement("Estero");
                        XmlAttribute requestprov = xmlDoc.CreateAttribute("Stato");

                        requestprov.Value = RicercaComuneProvider.FormaCodiceStato(case1.CodiceComune);

                        dataprovenance.Attributes.Append(requestprov);
                        GuestProvenance.AppendChild(dataprovenance);
                        guestCount.AppendChild(GuestProvenance);
                        if (!string.IsNullOrEmpty(case1.Sesso))
                        {
                            XmlNode guestComposition = xmlDoc.CreateElement("Sesso");
                            guestComposition.InnerText = case1.Sesso == "M" ? "1" : "2";
                            guestCount.AppendChild(guestComposition);
                        }
                        if (case1.DataNascita != null)
                        {
                            XmlNode guestCountsCount2b = xmlDoc.CreateElement("DataDiNascita");
                            guestCountsCount2b.InnerText = case1.DataNascita.Value.ToString("yyyy-MM-dd");
                            guestCount.AppendChild(guestCountsCount2b);
                        }
                        XmlNode placeofbirth = xmlDoc.CreateElement("Nascita");
                        if (!string.IsNullOrEmpty(case1.LuogoNascita))
                        {
                            if (case1.LuogoNascita.StartsWith("Z"))
                            {
                                XmlNode dataprovenance2 = xmlDoc.CreateElement("Estero");
                                XmlAttribute requestprov4 = xmlDoc.CreateAttribute("Stato");
                                requestprov4.Value = RicercaComuneProvider.FormaCodiceStato(case1.LuogoNascita);
                                dataprovenance2.Attributes.Append(requestprov4);
                                placeofbirth.AppendChild(dataprovenance2);
                            }
                            else
                            {
                                XmlNode dataprovenance2 = xmlDoc.CreateElement("Italia");
                                XmlAttribute requestprov5 = xmlDoc.CreateAttribute("CodiceComune");
                                XmlAttribute requestprov6 = xmlDoc.CreateAttribute("Provincia");
                                XmlAttribute requestprov7 = xmlDoc.CreateAttribute("Stato");
                                dataprovenance2.Attributes.Append(requestprov5);
                                dataprovenance2.Attributes.Append(requestprov6);
                                dataprovenance2.Attributes.Append(requestprov7);
                                requestprov7.Value = "100000100";
                                requestprov5.Value = RicercaComuneProvider.FormaCodiceComune(case1.LuogoNascita);
                                requestprov6.Value = requestprov5.Value.Substring(0, 6);
                                placeofbirth.AppendChild(dataprovenance2);
                            }
                        }
                        guestCount.AppendChild(placeofbirth);
                        XmlNode CittadinanzaNodo = xmlDoc.CreateElement("Cittadinanza");
                        XmlAttribute CittadinanzaDati = xmlDoc.CreateAttribute("Stato");
                        if (string.IsNullOrEmpty(case1.Cittadinanza))
                            CittadinanzaDati.Value = "100000100";
                        else
                            CittadinanzaDati.Value = RicercaComuneProvider.FormaCodiceStato(case1.Cittadinanza);
                        CittadinanzaNodo.Attributes.Append(CittadinanzaDati);
                        guestCount.AppendChild(CittadinanzaNodo);
                        XmlNode campistat = xmlDoc.CreateElement("CampiStatistici");
                        XmlNode tipoturismo = xmlDoc.CreateElement("TipoTurismo");
                        tipoturismo.InnerText = "1";
                        XmlNode mezzotrasporto = xmlDoc.CreateElement("MezzoDiTrasporto");
                        mezzotrasporto.InnerText = "1";
                        XmlNode tiporicestat = xmlDoc.CreateElement("TipoPrenotazione");
                        tiporicestat.InnerText = "1";
                        campistat.AppendChild(tipoturismo);
                        campistat.AppendChild(mezzotrasporto);
                        campistat.AppendChild(tiporicestat);
                        guestCount.AppendChild(campistat);

                        #region 2
                        if (case1.DataPartenza != null)
                        {

                            impostaTassaRicestat(case1, ParametriTassaSoggiorno, xmlDoc, guestCount);
                        }
                        guestCounts.AppendChild(guestCount);
                        #endregion

                        rigo++;
                    }
                }
                
                #region Dati finali standard
                // Assembly order: group into insertion element, insertion into root, root into the
                // document.
                reservation.AppendChild(guestCounts);
                reservations.AppendChild(reservation);
                xmlDoc.AppendChild(reservations);
                // The file is saved before sending, so a copy exists even if the request fails.
                xmlDoc.Save(path);
                InviaRicestat(xmlDoc);
            }
                #endregion
            // Shown once after all groups, without checking the replies.
            MessageBox.Show("Invio effettuato");
        }

        /// <summary>
        /// Adds an ImpostaDiSoggiorno element to the guest when a tax amount or an exemption code
        /// exists; item.DataPartenza must have a value.
        /// </summary>
        private void impostaTassaRicestat(DatiIndividualiIstat item, Parametritassasoggiorno ParametriTassaSoggiorno, XmlDocument doc, XmlNode ospite)
        {
            // Tax is computed from the parameters, the stay dates, the exemption and its date and
            // the booking date; null means no amount.
            decimal? tassa = VarieHotel.CalcoloTassaSoggiorno(ParametriTassaSoggiorno, item.DataArrivo, item.DataPartenza.Value, item.EsenzioneTassa, item.DataEsenzioneTassa, item.DataPrenotazione);
            // Nights are whole days between arrival and departure: arriving on the 3rd and leaving
            // on the 7th gives 4.
            int notti = item.DataPartenza.Value.Subtract(item.DataArrivo).Days;
            if (tassa.HasValue || !string.IsNullOrEmpty(item.EsenzioneTassa))
            {
                XmlNode impostasoggiorno = doc.CreateElement("ImpostaDiSoggiorno");
                // The guest's exemption code is looked up in the parameters to get the reduction
                // code to send.
                Esenzionitassasoggiorno esenzione = ParametriTassaSoggiorno.ListaEsenzioni.FirstOrDefault(x => x.Codice == item.EsenzioneTassa);
                // Stays longer than 7 nights always send reduction code SP, replacing any
                // exemption found.
                if (notti > 7)
                    esenzione = new Esenzionitassasoggiorno { CodiceRiduzione = "SP" };
                if (esenzione != null)
                {
                    XmlNode codiceriduzione = doc.CreateElement("CodiceImpostaSoggiorno");
                    codiceriduzione.InnerText = esenzione.CodiceRiduzione;
                    impostasoggiorno.AppendChild(codiceriduzione);
                }
                if (tassa.HasValue)
                {
                    XmlNode valoreimposta = doc.CreateElement("ValoreImpostaUnitaria");
                    // The amount sent is per night: a tax of 12 over 4 nights gives 3.
                    valoreimposta.InnerText = (tassa.Value / notti).ToString();
                    XmlNode nottiimposta = doc.CreateElement("NottiImponibili");
                    nottiimposta.InnerText = notti.ToString();
                    impostasoggiorno.AppendChild(valoreimposta);
                    impostasoggiorno.AppendChild(nottiimposta);
                }
                ospite.AppendChild(impostasoggiorno);
            }
        }

        /// <summary>
        /// Posts the XML text of the document to the remote message endpoint and reads the reply.
        /// </summary>
        private void InviaRicestat(XmlDocument doc)
        {
            HttpWebRequest webRequest = WebRequest.Create("https://ws.unicom.uno/MTO_SchedinaRQ.php") as HttpWebRequest;
            webRequest.Method = "POST";
            webRequest.ContentType = "text/xml";
            UTF8Encoding encoding = new UTF8Encoding();
            // The request body is the document's InnerXml encoded as UTF-8, and the length header
            // is set from those bytes.
            byte[] outBytes = encoding.GetBytes(doc.InnerXml);
            webRequest.ContentLength = outBytes.Length;
            
            using (Stream outStream = webRequest.GetRequestStream())
            {
                outStream.Write(outBytes, 0, outBytes.Length);
            }
            // Five minutes, set before GetResponse so it governs the wait for the reply.
            webRequest.Timeout = 5*60*1000;
            try
            {
                // The reply is read to the end and not inspected, and exceptions from the response
                // are caught without any message.
                HttpWebResponse webResponse = webRequest.GetResponse() as HttpWebResponse;
                Encoding enc = System.Text.Encoding.GetEncoding("utf-8");
                using (StreamReader loResponseStream = new StreamReader(webResponse.GetResponseStream(), enc))
                {
                    string lcHtml = loResponseStream.ReadToEnd();
                }
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Builds the daily XML for the Liguria provinces: availability totals from the first of
        /// the month through DataCalcolo plus one row per nation and province from the full lists.
        /// </summary>
        private void FileRegioneLiguria()
        {
            var province = RicercaComuneProvider.GetProvince();
            int totlettidisponibiligiorno = 0;
                    int totcamere = 0;
                    int totcamereoccupate = 0;
            int totlettimese = 0;
            int totcameremese = 0;
            int totcameredispmese = 0;
            List<c59GiornalieroRigac59> listadati = new List<c59GiornalieroRigac59>();
                    c59 c59 = new c59();
                    c59.data = DataCalcolo;
                    c59.idstruttura = StrutturaCorrente.CodiceInvioIstat;
            // Monthly totals start from the first of DataCalcolo's month.
            DateTime datainiziomese = new DateTime(DataCalcolo.Year, DataCalcolo.Month, 1);
            // Availability is summed for every day up to and including DataCalcolo: on the 3rd,
            // days 1, 2 and 3 are added.
            for (DateTime giorno=datainiziomese;giorno<=DataCalcolo;giorno=giorno.AddDays(1))
            {
                    provider.CalcolaDisponibilita(StrutturaCorrente.Id, giorno, out totcamere, out totcamereoccupate, out totlettidisponibiligiorno);
                    totcameremese +=totcamere;
                    totcameredispmese += totcamereoccupate;
                    totlettimese += totlettidisponibiligiorno;
            }
            c59.mensile = new c59Mensile();
                    c59.mensile.softwaregestionale = "CALTADEX HOTEL";
            c59.mensile.numcameredisp = totcameremese.ToString();
                    c59.mensile.numlettidisp = totlettimese.ToString();
            c59.giornaliero = new c59Giornaliero();
            // After the loop the occupied count left in the variable is that of DataCalcolo
            // itself, which becomes the daily figure.
            c59.giornaliero.numcamereoccupate = totcamereoccupate.ToString();

            foreach (var item in this.DatiModello.ListaStranieriCompleta)
            {
                Comuni nazione = ListaComuni.First(x => x.CodiceCatastale == item.Codice);
                c59GiornalieroRigac59 rigone = new c59GiornalieroRigac59();
                rigone.arrivati = item.Arrivi.ToString();
                rigone.partiti = item.Partenze.ToString();
                // Nations use the provider's EPT code in three digits; provinces below use their
                // numeric code.
                rigone.residenza = nazione.CodiceNazioneEpt.ToString("000");
                rigone.presenti = item.Presenze.ToString();
                rigone.nazione = c59GiornalieroRigac59Nazione.e;
                // Day guests are those whose arrival equals departure; the field is set only when
                // the count is not zero.
                int? diurni = item.Lista.Count(x => x.DataArrivo == x.DataPartenza);
                if (!diurni.IsNullOrZero())
                    rigone.diurni = diurni.ToString();
                listadati.Add(rigone);
            }
            foreach (var item in this.DatiModello.ListaItalianiCompleta)
            {
                Province provincia = province.First(x => x.CodiceAuto == item.Codice);
                c59GiornalieroRigac59 rigone = new c59GiornalieroRigac59();
                rigone.arrivati = item.Arrivi.ToString();
                rigone.partiti = item.Partenze.ToString();
                rigone.residenza = provincia.CodiceIstat.ToString("000");
                rigone.presenti = item.Presenze.ToString();
                rigone.nazione = c59GiornalieroRigac59Nazione.i;
                int? diurni = item.Lista.Count(x => x.DataArrivo == x.DataPartenza);
                if (!diurni.IsNullOrZero())
                    rigone.diurni = diurni.ToString();
                listadati.Add(rigone);
            }
            c59.giornaliero.rigac59 = listadati.ToArray();
            // The file name is the structure's submission code, an underscore and the day as
            // yyyyMMdd, in the shared IstatC59 folder without a structure subfolder.
            string cartella = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\Telematici\IstatC59";
            string nomefile = cartella + "\\" + StrutturaCorrente.CodiceInvioIstat + "_" + DataCalcolo.ToString("yyyyMMdd") + ".XML";
            if (!Directory.Exists(cartella))
                Directory.CreateDirectory(cartella);
            // Any earlier file of the same day is deleted so it is fully replaced.
            if (File.Exists(nomefile))
                File.Delete(nomefile);
            // Serialized with the rm prefix bound to the regional namespace so elements carry that
            // prefix.
            XmlSerializer ser = new XmlSerializer(c59.GetType());
            XmlSerializerNamespaces ns = new XmlSerializerNamespaces();
            ns.Add("rm", "http://www.regione.liguria.it/turismo/rimovcli");
            // UTF-8 without a byte order mark, indented.
            UTF8Encoding encoding = new UTF8Encoding(false);
            XmlWriterSettings settings = new XmlWriterSettings();
            settings.Indent = true;
            settings.Encoding = encoding;
            using (var XmlTextWriter = XmlWriter.Create(nomefile, settings))
            {

                ser.Serialize(XmlTextWriter, c59,ns);
                XmlTextWriter.Flush();
                XmlTextWriter.Close();
            }
            MessageBox.Show("File generato correttamente", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
        }
        /// <summary>
        /// Writes the comma-separated daily file for the TN province and offers to open the portal.
        /// </summary>
        private void FileProvinciaTrento()
        {
            var province = RicercaComuneProvider.GetProvince();
            string cartella = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\Telematici\IstatC59";
          if (ListaStrutture.Count() > 1)
                cartella += @"\" + StrutturaCorrente.Descrizione;
            // The file name is the submission code directly followed by the day as ddMMyyyy, with
            // a .txt extension.
            string file = cartella + @"\" + StrutturaCorrente.CodiceInvioIstat + DataIstatFiltro.ToString("ddMMyyyy") + ".txt";
            if (!Directory.Exists(cartella))
                Directory.CreateDirectory(cartella);
            StreamWriter sw = new StreamWriter(file);
            string record = string.Empty;
            string virgolette = "\"";
            int totlettidisponibili = 0;
                    int totcamere = 0;
                    int totcamereoccupate = 0;
                    provider.CalcolaDisponibilita(StrutturaCorrente.Id, DataCalcolo, out totcamereoccupate, out totcamere, out totlettidisponibili);
                    // The first line carries the room figure taken from the second out value of
                    // CalcolaDisponibilita.
                    sw.WriteLine(","+"u_abitative,"+totcamere.ToString());

            foreach (var item in DatiModello.ListaStranieri)
            {
                Comuni nazione = ListaComuni.First(x => x.CodiceCatastale == item.Codice);
                var codiceeptturismatico = provider.GetNazioneTrento(item.Codice);
                // Each line starts with a comma, then code, date, nation code from the provider's
                // mapping, arrivals and departures.
                record = "," + StrutturaCorrente.CodiceInvioIstat + "," + DataIstatFiltro.ToString("ddMMyyyy") + "," + codiceeptturismatico + "," + item.Arrivi.ToString()+","+item.Partenze.ToString();
                sw.WriteLine(record);
            }
            foreach (var item in DatiModello.ListaItaliani)
            {
                Province provincia = province.First(x => x.CodiceAuto == item.Codice);
                // Italian lines use the plate code itself instead of a numeric code.
                record = "," + StrutturaCorrente.CodiceInvioIstat + "," + DataIstatFiltro.ToString("ddMMyyyy") + "," + provincia.CodiceAuto + "," + item.Arrivi.ToString() + "," + item.Partenze.ToString();
                sw.WriteLine(record);
            }
            sw.Close();
            if (string.IsNullOrEmpty(StrutturaCorrente.UrlIstat))
                MessageBox.Show("File generato correttamente", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
            else
            {
                if (MessageBox.Show("Vuoi collegarti al sito dell'ISTAT?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No)
                    return;
                Varie.ProcessStart(StrutturaCorrente.UrlIstat);
            }
        }

        /// <summary>
        /// Writes the semicolon-separated daily file for the UD, GO, TS and PN provinces.
        /// </summary>
        private void FileRegioneFVG()
        {
            var province = RicercaComuneProvider.GetProvince();
            string cartella = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\Telematici\IstatC59";
            if (ListaStrutture.Count() > 1)
                cartella += @"\" + StrutturaCorrente.Descrizione;
            string file = cartella + @"\" + DataIstatFiltro.ToString("yyyyMMdd") + ".TXT";
            if (!Directory.Exists(cartella))
                Directory.CreateDirectory(cartella);
            StreamWriter sw = new StreamWriter(file);
            string record = string.Empty;
            string punto_e_virgola = ";";
            // Every line begins with the day as ddMMyyyy and a semicolon.
            string datacorrente = DataIstatFiltro.ToString("ddMMyyyy")+punto_e_virgola;
            int totlettidisponibiligiorno = 0;
                    int totcamere = 0;
                    int totcamereoccupate = 0;
                    provider.CalcolaDisponibilita(StrutturaCorrente.Id, DataCalcolo, out totcamereoccupate, out totcamere, out totlettidisponibiligiorno);
            // The first line holds the CAMERE keyword and the two room counts in the order they
            // were received.
            sw.WriteLine(datacorrente+ "CAMERE"+punto_e_virgola+totcamereoccupate.ToString()+punto_e_virgola+totcamere.ToString());
            foreach (var item in DatiModello.ListaStranieri)
            {
                Comuni nazione = ListaComuni.First(x => x.CodiceCatastale == item.Codice);
                // Nations use their two-letter ISO code.
                var codiceeptturismatico = nazione.CodiceIso2;
                record = datacorrente + codiceeptturismatico + punto_e_virgola + item.Arrivi.ToString()+punto_e_virgola+item.Partenze.ToString();
                sw.WriteLine(record);
            }
            foreach (var item in DatiModello.ListaItaliani)
            {
                Province provincia = province.First(x => x.CodiceAuto == item.Codice);
                // Provinces are written as IT- plus the plate code, so RM becomes IT-RM.
                var codiceeptturismatico = "IT-"+provincia.CodiceAuto;
                record = datacorrente + codiceeptturismatico + punto_e_virgola + item.Arrivi.ToString() + punto_e_virgola + item.Partenze.ToString();
                sw.WriteLine(record);
            }
            sw.Close();
            if (string.IsNullOrEmpty(StrutturaCorrente.UrlIstat))
                MessageBox.Show("File generato correttamente", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
            else
            {
                if (MessageBox.Show("Vuoi collegarti al sito dell'ISTAT?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No)
                    return;
                Varie.ProcessStart(StrutturaCorrente.UrlIstat);
            }
        }

        /// <summary>
        /// Shows the guests behind the selected row.
        /// </summary>
        internal void VediComponenti(DatiIstat datiIstat)
        {
            ListaComponenti = datiIstat.Lista;
        }

        /// <summary>
        /// Proposes the whole previous month and opens the period window tagged Dati. A work date
        /// in month 5 gives the last day of month 4 as end and the 1st of month 4 as start.
        /// </summary>
        internal void DatiPeriodo()
        {
            WPFIstatHotelPeriodo wind = new WPFIstatHotelPeriodo(this);
            wind.Tag = "Dati";
            
            DataFineFiltro = new DateTime(DatiGeneraliHotel.DataLavoro.Year, DatiGeneraliHotel.DataLavoro.Month, 1).AddDays(-1);
            DataInizioFiltro = new DateTime(DataFineFiltro.Year, DataFineFiltro.Month, 1);
            wind.ShowDialog();
        }
        /// <summary>
        /// Prints the period statistics for the filter dates after the same range checks as the C59
        /// print, without the same-year rule.
        /// </summary>
        internal void StampaDatiPeriodo()
        {
            if (DataFineFiltro < DataInizioFiltro || DataFineFiltro > DatiGeneraliHotel.DataLavoro)
            {
                MessageBox.Show("Periodo non valido!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            Cursor cur = Mouse.OverrideCursor;
            Mouse.OverrideCursor = Cursors.Wait;
            // The provider aggregates the whole range; the report reads ListaPeriodo.
            ListaPeriodo = provider.CaricaDatiPeriodo(StrutturaCorrente.Id,DataInizioFiltro, DataFineFiltro);
            List<ParametriReport> parametri = new List<ParametriReport>();
            ParametriReport par = new ParametriReport();
            par = new ParametriReport();
            par.Nome = "Intestazione";
            par.Valore = "Statistica dati periodo dal " + DataInizioFiltro.ToShortDateString() + " al " + DataFineFiltro.ToShortDateString();
            parametri.Add(par);
            Mouse.OverrideCursor = cur;
            ElsatixRepo elsatix = new ElsatixRepo("IstatHotel", ListaPeriodo ,"DatiPeriodo.rdlc",parametri);
            elsatix.ShowDialog();
        }
        /// <summary>
        /// Sets month and year to the month before the work date, lets the user change them and
        /// returns whether to go on. A work date in January proposes December of the previous year.
        /// </summary>
        private bool RichiestaMese()
        {
            DateTime mesecorrente = DatiGeneraliHotel.DataLavoro.AddMonths(-1);
            MeseCorrente = mesecorrente.Month;
            AnnoCorrente = mesecorrente.Year;
            bool swelabora = true;
            WPFIstatHotelMese wind = new WPFIstatHotelMese(this);
            wind.ShowDialog();
            // Only an explicit false result cancels; closing without a result still continues.
            if (wind.DialogResult.HasValue && !wind.DialogResult.Value) swelabora = false;
            return swelabora;
        }
        /// <summary>
        /// Monthly export for the provinces routed here: up to 2017 a spreadsheet from an embedded
        /// template, from 2018 an XML file of daily movements.
        /// </summary>
        private void FileMensileRegioneGies()
        {
            if (!RichiestaMese())
                return;
            if (AnnoCorrente <= 2017)
            {
                var dati = provider.CaricaDatiBasilicata(StrutturaCorrente.Id, AnnoCorrente, MeseCorrente);
                // The template is an embedded resource of this assembly.
                string nomefile = "IstatHotel.istatbas.xls";
                Assembly a = GetType().Assembly;
                Stream s = a.GetManifestResourceStream(nomefile);
                string cartella = string.Empty;
                cartella = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\Telematici\IstatMensili\";
                if (!Directory.Exists(cartella))
                    Directory.CreateDirectory(cartella);
                // The template is copied to a temporary file that the spreadsheet helper edits and
                // that is deleted at the end.
                string nometemp = cartella + "istatbastemp.xls";
                byte[] buffer = new byte[s.Length];
                s.Read(buffer, 0, buffer.Length);
                FileStream fs = new FileStream(nometemp, FileMode.Create);
                fs.Write(buffer, 0, buffer.Length);
                fs.Flush();
                fs.Close();
                FunzioniExcel excel = new FunzioniExcel(nometemp);
                excel.ScriviCella("B2", StrutturaCorrente.Descrizione);
                excel.ScriviCella("B3", StrutturaCorrente.IndirizzoSede);
                excel.ScriviCella("B4", StrutturaCorrente.ComuneSede);
                excel.ScriviCella("H2", StrutturaCorrente.CodiceInvioIstat);
                excel.ScriviCella("H3", MeseCorrente.ToString());
                excel.ScriviCella("H4", AnnoCorrente.ToString());
                // Data rows start at row 26, in order of arrival date.
                int contatore = 25;
                foreach (var item in dati.OrderBy(x => x.DataArrivo))
                {
                    contatore++;
                    excel.ScriviCella("C" + contatore.ToString(), item.DataArrivo);
                    excel.ScriviCella("D" + contatore.ToString(), item.Notti.ToString());
                    excel.ScriviCella("E" + contatore.ToString(), item.Ospiti.ToString());
                    excel.ScriviCella("F" + contatore.ToString(), item.Camere.ToString());
                    // Italian guests put their province in column G; Z-prefixed codes put the
                    // state name in column H.
                    if (!item.Codice.StartsWith("Z"))
                    {
                        var comune = ListaComuni.First(x => x.CodiceCatastale == item.Codice);
                        excel.ScriviCella("G" + contatore.ToString(), comune.Provincia);
                    }
                    else
                    {
                        excel.ScriviCella("H" + contatore.ToString(), ListaComuni.First(x => x.CodiceCatastale == item.Codice).Descrizione);
                    }
                }
                // The user picks the file name in a save dialog; a null answer skips saving but
                // the temporary file is still removed.
                var nomefilesalvare = Varie.SalvaFile(cartella, "ib"+AnnoCorrente.ToString("0000")+MeseCorrente.ToString("00"), "xls");
                if (nomefilesalvare != null)
                    excel.SaveAs(nomefilesalvare);
                excel.Close();
                FileInfo fi = new FileInfo(nometemp);
                fi.Delete();
            }
            else
            {
                // Month bounds: next month's first day minus one, so month 2 of a leap year ends
                // on the 29th.
                DateTime datainizio = new DateTime(AnnoCorrente, MeseCorrente, 1);
                DateTime datafine = datainizio.AddMonths(1).AddDays(-1);
                string codicenazione = "100000100";
                movimentoBean movimento = new movimentoBean();
                var dati = provider.CaricaSchede(StrutturaCorrente.Id, datainizio, datafine);
                // Departures of the month come from their own query and are matched to each day
                // below.
                ObservableCollection<PartenzeBasilicata> partenze = provider.CaricaPartenzeBasilicata(StrutturaCorrente.Id, datainizio, datafine);
                string hotelcode = string.Empty;
                string hotelpassword = string.Empty;
                provider.GetDatiStruttura(StrutturaCorrente.Id, ref hotelcode, ref hotelpassword);
                string mergedCreds = hotelcode + ":" + hotelpassword;
                byte[] plainTextBytes = System.Text.Encoding.ASCII.GetBytes(mergedCreds);
                string codice64 = System.Convert.ToBase64String(plainTextBytes);
                inviaMovimentazione request = new inviaMovimentazione();
                request.movimenti = new movimenti();
                request.movimenti.codice = StrutturaCorrente.CodiceInvioIstat;
                request.movimenti.prodotto = "CaltadexHotel";
                List<movimentoBean> lista = new List<movimentoBean>();
                // One movement per calendar day of the month, closed days included with apertura
                // NO.
                for (DateTime giorno = datainizio; giorno <= datafine; giorno = giorno.AddDays(1))
                {
                    movimento = new movimentoBean();
                    movimento.data = giorno.ToString("yyyyMMdd");
                    movimento.struttura = new strutturaBean();
                    if (provider.GiornoChiusura(StrutturaCorrente.Id, giorno))
                        movimento.struttura.apertura = "NO";
                    else
                        movimento.struttura.apertura = "SI";
                    int totlettidisponibiligiorno = 0;
                    int totcamere = 0;
                    int totcamereoccupate = 0;
                    // Availability fields are filled for every day, open or closed.
                    provider.CalcolaDisponibilita(StrutturaCorrente.Id, giorno, out totcamere, out totcamereoccupate, out totlettidisponibiligiorno);
                    movimento.struttura.cameredisponibili = totcamere.ToString();
                    movimento.struttura.camereoccupate = totcamereoccupate.ToString();
                    movimento.struttura.lettidisponibili = totlettidisponibiligiorno.ToString();
                    if (dati.Where(x => x.Data == giorno).Count() != 0)
                    {
                        List<arrivoBean> listaarrivi = new List<arrivoBean>();
                        foreach (var elemento in dati.Where(x => x.Data == giorno))
                        {
                            int contatore = 0;
                            // Guests of a record are processed in Id order, so the first becomes
                            // the lead guest.
                            foreach (var elemento2 in elemento.Componenti.OrderBy(o => o.Id))
                            {
                                contatore++;
                                arrivoBean arrivo = new arrivoBean();
                                arrivo.idswh = elemento2.IdPrenotazioniComponenti.ToString();
                                string tipo = string.Empty;
                                // Lead guest: 16 when alone, otherwise 18 for a flagged group or
                                // 17 for others; later guests get 20 in a flagged group or 19. A
                                // group of three gives 18, 20, 20 and a family of three 17, 19,
                                // 19.
                                if (contatore == 1)
                                {
                                    if (elemento.swGruppoEffettivo.GetValueOrDefault())
                                        if (elemento.Componenti.Count() == 1)
                                            tipo = "16";
                                        else
                                            tipo = "18";
                                    else
                                        if (elemento.Componenti.Count() == 1)
                                        tipo = "16";
                                    else
                                        tipo = "17";
                                }
                                else
                                {
                                    if (elemento.swGruppoEffettivo.GetValueOrDefault())
                                        tipo = "20";
                                    else
                                        tipo = "19";
                                }
                                arrivo.tipoalloggiato = tipo;
                                // Non-lead guests point to the lead through idcapo; the lead is
                                // taken as the first component in stored order.
                                if (tipo == "19" || tipo=="20")
                                    arrivo.idcapo = elemento.Componenti.First().IdPrenotazioniComponenti.ToString();
                                else
                                    arrivo.idcapo = string.Empty;
                                // Names have accents rewritten and are padded to 50 and 30
                                // characters in this format.
                                arrivo.cognome = CorreggiNome(elemento2.Anagrafica.Cognome).PadRight(50);
                                arrivo.nome = CorreggiNome(elemento2.Anagrafica.Nome).PadRight(30);
                                arrivo.sesso = elemento2.Anagrafica.Sesso;
                                arrivo.datanascita = elemento2.Anagrafica.DataNascita.Value.ToString("yyyyMMdd");
                                // Birthplaces without the Z prefix are municipalities and carry
                                // the fixed state code; Z codes leave the municipality empty and
                                // give the state.
                                if (!elemento2.Anagrafica.LuogoNascita.StartsWith("Z"))
                                {
                                    arrivo.comunenascita = RicercaComuneProvider.FormaCodiceComune(elemento2.Anagrafica.LuogoNascita);
                                    arrivo.statonascita = codicenazione;
                                }
                                else
                                {
                                    arrivo.comunenascita = string.Empty;
                                    arrivo.statonascita = RicercaComuneProvider.FormaCodiceStato(elemento2.Anagrafica.LuogoNascita);
                                }
                                if (string.IsNullOrEmpty(elemento2.Anagrafica.Cittadinanza))
                                    arrivo.cittadinanza = codicenazione;
                                else
                                    arrivo.cittadinanza = RicercaComuneProvider.FormaCodiceStato(elemento2.Anagrafica.Cittadinanza);
                                // Foreign residence uses the place's description rather than a
                                // code.
                                if (!elemento2.Anagrafica.ComuneLegale.StartsWith("Z"))
                                {
                                    arrivo.luogoresidenza = RicercaComuneProvider.FormaCodiceComune(elemento2.Anagrafica.ComuneLegale);
                                    arrivo.statoresidenza = codicenazione;
                                }
                                else
                                {
                                    arrivo.luogoresidenza = RicercaComuneProvider.GetComune(elemento2.Anagrafica.ComuneLegale).Descrizione;
                                    arrivo.statoresidenza = RicercaComuneProvider.FormaCodiceStato(elemento2.Anagrafica.ComuneLegale);
                                }
                                // Fields the application does not record are sent with the same
                                // fixed text.
                                arrivo.tipoturismo = "Non specificato";
                                arrivo.mezzotrasporto = "Non specificato";
                                arrivo.canaleprenotazione = "Non specificato";
                                arrivo.titolostudio = "Non specificato";
                                arrivo.professione = "Non specificato";
                                listaarrivi.Add(arrivo);
                            }
                        }
                        movimento.arrivi = listaarrivi.ToArray();
                    }
                    else
                    {
                        // Days without arrivals get an empty array, so the element is still
                        // present for every day.
                        movimento.arrivi = new arrivoBean[0];
                    }
                    if (partenze.Where(x => x.Data == giorno).Count() != 0)
                    {
                        List<partenzaBean> listapartenze = new List<partenzaBean>();
                        foreach (var elemento in partenze.Where(x => x.Data == giorno))
                        {
                            partenzaBean partenza = new partenzaBean();
                            partenza.idswh = elemento.IdComponente.ToString();
                            partenza.tipoalloggiato = elemento.Tipo;
                            partenza.arrivo = elemento.DataArrivo.ToString("yyyyMMdd");
                            listapartenze.Add(partenza);
                        }
                        movimento.partenze = listapartenze.ToArray();
                    }
                    else
                    {
                        movimento.partenze = new partenzaBean[0];
                    }
                    // Bookings and corrections are always empty arrays.
                    movimento.prenotazioni = new prenotazioneBean[0];
                    movimento.rettifiche = new eliminazioneBean[0];
                    lista.Add(movimento);
                }
                request.movimenti.movimento = lista.ToArray();
                string cartella = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\Telematici\IstatMensili";
                // File name is submission code, underscore, year in four digits and month in two,
                // as in CODE_202403.XML.
                string file = cartella + "\\" + StrutturaCorrente.CodiceInvioIstat + "_" + AnnoCorrente.ToString("0000")+MeseCorrente.ToString("00") + ".XML";
                if (!Directory.Exists(cartella))
                    Directory.CreateDirectory(cartella);
                if (File.Exists(file))
                    File.Delete(file);
                // Only the inner movement list is serialized, not the whole request.
                XmlSerializer ser = new XmlSerializer(request.movimenti.GetType());
                using (XmlWriter writer = XmlWriter.Create(file))
                {
                    XmlSerializerNamespaces nsSerializer = new XmlSerializerNamespaces();
                    // Mapping the empty prefix to the empty namespace stops the serializer from
                    // adding its default xsi and xsd declarations.
                    nsSerializer.Add("", "");
                    ser.Serialize(writer, request.movimenti, nsSerializer);
                    writer.Flush();
                    writer.Close();
                }
                MessageBox.Show("File generato correttamente!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
            }
        }
        /// <summary>
        /// Same monthly movements as the post-2017 branch above, built with the web-service types,
        /// saved to a file and submitted; failures per guest are written to a text file that is
        /// then opened.
        /// </summary>
        private void FileMensileRegioneGiesWS()
        {
            if (!RichiestaMese())
                return;
            DateTime datainizio = new DateTime(AnnoCorrente, MeseCorrente, 1);
            DateTime datafine = datainizio.AddMonths(1).AddDays(-1);
            string codicenazione = "100000100";
            var dati = provider.CaricaSchede(StrutturaCorrente.Id, datainizio, datafine);
            ObservableCollection<PartenzeBasilicata> partenze = provider.CaricaPartenzeBasilicata(StrutturaCorrente.Id, datainizio, datafine);
            string hotelcode = string.Empty;
            string hotelpassword = string.Empty;
            provider.GetDatiStruttura(StrutturaCorrente.Id, ref hotelcode, ref hotelpassword);
            string mergedCreds = hotelcode + ":" + hotelpassword;
            byte[] plainTextBytes = System.Text.Encoding.ASCII.GetBytes(mergedCreds);
            string codice64 = System.Convert.ToBase64String(plainTextBytes);
            // These types come from the web-service library and differ from the file-only ones
            // above in root and correction types.
            LibreriaWS.Gies.inviaMovimentazione request = new LibreriaWS.Gies.inviaMovimentazione();
            request.movimentazione = new LibreriaWS.Gies.xmlImportDati();
            request.movimentazione.codice = StrutturaCorrente.CodiceInvioIstat;
            request.movimentazione.prodotto = "CaltadexHotel";
            List<LibreriaWS.Gies.movimentoBean> lista = new List<LibreriaWS.Gies.movimentoBean>();
            for (DateTime giorno = datainizio; giorno <= datafine; giorno = giorno.AddDays(1))
            {
                LibreriaWS.Gies.movimentoBean movimento = new LibreriaWS.Gies.movimentoBean();
                movimento.data = giorno.ToString("yyyyMMdd");
                movimento.struttura = new LibreriaWS.Gies.strutturaBean();
                if (provider.GiornoChiusura(StrutturaCorrente.Id, giorno))
                    movimento.struttura.apertura = "NO";
                else
                    movimento.struttura.apertura = "SI";
                int totlettidisponibiligiorno = 0;
                int totcamere = 0;
                int totcamereoccupate = 0;
                provider.CalcolaDisponibilita(StrutturaCorrente.Id, giorno, out totcamere, out totcamereoccupate, out totlettidisponibiligiorno);
                movimento.struttura.cameredisponibili = totcamere.ToString();
                movimento.struttura.camereoccupate = totcamereoccupate.ToString();
                movimento.struttura.lettidisponibili = totlettidisponibiligiorno.ToString();
                if (dati.Where(x => x.Data == giorno).Count() != 0)
                {
                    List<LibreriaWS.Gies.arrivoBean> listaarrivi = new List<LibreriaWS.Gies.arrivoBean>();
                    foreach (var elemento in dati.Where(x => x.Data == giorno))
                    {
                        int contatore = 0;
                        foreach (var elemento2 in elemento.Componenti.OrderBy(o => o.Id))
                        {
                            contatore++;
                            LibreriaWS.Gies.arrivoBean arrivo = new LibreriaWS.Gies.arrivoBean();
                            arrivo.idswh = elemento2.IdPrenotazioniComponenti.ToString();
                            string tipo = string.Empty;
                            if (contatore == 1)
                            {
                                if (elemento.swGruppoEffettivo.GetValueOrDefault())
                                    if (elemento.Componenti.Count() == 1)
                                        tipo = "16";
                                    else
                                        tipo = "18";
                                else
                                    if (elemento.Componenti.Count() == 1)
                                    tipo = "16";
                                else
                                    tipo = "17";
                            }
                            else
                            {
                                if (elemento.swGruppoEffettivo.GetValueOrDefault())
                                    tipo = "20";
                                else
                                    tipo = "19";
                            }
                            arrivo.tipoalloggiato = tipo;
                            if (tipo == "19" || tipo == "20")
                                arrivo.idcapo = elemento.Componenti.First().IdPrenotazioniComponenti.ToString();
                            else
                                arrivo.idcapo = string.Empty;
                            // Unlike the file-only export, names are not padded here.
                            arrivo.cognome = CorreggiNome(elemento2.Anagrafica.Cognome);
                            arrivo.nome = CorreggiNome(elemento2.Anagrafica.Nome);
                            arrivo.sesso = elemento2.Anagrafica.Sesso;
                            arrivo.datanascita = elemento2.Anagrafica.DataNascita.Value.ToString("yyyyMMdd");
                            if (!elemento2.Anagrafica.LuogoNascita.StartsWith("Z"))
                            {
                                arrivo.comunenascita = RicercaComuneProvider.FormaCodiceComune(elemento2.Anagrafica.LuogoNascita);
                                arrivo.statonascita = codicenazione;
                            }
                            else
                            {
                                arrivo.comunenascita = string.Empty;
                                arrivo.statonascita = RicercaComuneProvider.FormaCodiceStato(elemento2.Anagrafica.LuogoNascita);
                            }
                            if (string.IsNullOrEmpty(elemento2.Anagrafica.Cittadinanza))
                                arrivo.cittadinanza = codicenazione;
                            else
                                arrivo.cittadinanza = RicercaComuneProvider.FormaCodiceStato(elemento2.Anagrafica.Cittadinanza);
                            if (!elemento2.Anagrafica.ComuneLegale.StartsWith("Z"))
                            {
                                arrivo.luogoresidenza = RicercaComuneProvider.FormaCodiceComune(elemento2.Anagrafica.ComuneLegale);
                                arrivo.statoresidenza = codicenazione;
                            }
                            else
                            {
                                arrivo.luogoresidenza = RicercaComuneProvider.GetComune(elemento2.Anagrafica.ComuneLegale).Descrizione;
                                arrivo.statoresidenza = RicercaComuneProvider.FormaCodiceStato(elemento2.Anagrafica.ComuneLegale);
                            }
                            arrivo.tipoturismo = "Non specificato";
                            arrivo.mezzotrasporto = "Non specificato";
                            arrivo.canaleprenotazione = "Non specificato";
                            arrivo.titolostudio = "Non specificato";
                            arrivo.professione = "Non specificato";
                            listaarrivi.Add(arrivo);
                        }
                    }
                    movimento.arrivi = listaarrivi.ToArray();
                }
                else
                {
                    movimento.arrivi = new LibreriaWS.Gies.arrivoBean[0];
                }
                if (partenze.Where(x => x.Data == giorno).Count() != 0)
                {
                    List<LibreriaWS.Gies.partenzaBean> listapartenze = new List<LibreriaWS.Gies.partenzaBean>();
                    foreach (var elemento in partenze.Where(x => x.Data == giorno))
                    {
                        LibreriaWS.Gies.partenzaBean partenza = new LibreriaWS.Gies.partenzaBean();
                        partenza.idswh = elemento.IdComponente.ToString();
                        partenza.tipoalloggiato = elemento.Tipo;
                        partenza.arrivo = elemento.DataArrivo.ToString("yyyyMMdd");
                        listapartenze.Add(partenza);
                    }
                    movimento.partenze = listapartenze.ToArray();
                }
                else
                {
                    movimento.partenze = new LibreriaWS.Gies.partenzaBean[0];
                }
                movimento.prenotazioni = new LibreriaWS.Gies.prenotazioneBean[0];
                // Corrections are an empty object here instead of an empty array.
                movimento.rettifiche = new LibreriaWS.Gies.movimentoBeanRettifiche();
                lista.Add(movimento);
            }
            request.movimentazione.movimento = lista.ToArray();
            string cartella = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\Telematici\IstatMensili";
            string file = cartella + "\\" + StrutturaCorrente.CodiceInvioIstat + "_" + AnnoCorrente.ToString("0000") + MeseCorrente.ToString("00") + ".XML";
            if (!Directory.Exists(cartella))
                Directory.CreateDirectory(cartella);
            if (File.Exists(file))
                File.Delete(file);
            // Here the whole request is serialized, wrapper element included.
            XmlSerializer ser = new XmlSerializer(request.GetType());
            using (XmlWriter writer = XmlWriter.Create(file))
            {
                XmlSerializerNamespaces nsSerializer = new XmlSerializerNamespaces();
                nsSerializer.Add("", "");
                ser.Serialize(writer, request, nsSerializer);
                writer.Flush();
                writer.Close();
            }
            XmlDocument doc = new XmlDocument();
            doc.Load(file);
            // Sends the request to the structure's portal address with its own username and
            // password; a null reply means no answer.
            var risultato = Task.Run(async () => await Sender.GiesSendRequest(StrutturaCorrente.UrlIstat,StrutturaCorrente.UsernameInvioIstat,StrutturaCorrente.PasswordInvioIstat,request)).Result;
            string errori = string.Empty;
            if (risultato != null)
            {
                // Every arrival or departure flagged unsuccessful adds two lines: identification
                // of the guest and the service's error text.
                foreach (var ricevuto in risultato)
                {
                    foreach (var elemento in ricevuto.arrivi)
                    {
                        if (elemento.successo == false)
                        {
                            int idswh = Convert.ToInt32(elemento.idswh);
                            int prenot;
                            string cognome;
                            DateTime arrivo;
                            DateTime partenza;
                            // The stay's booking, arrival and departure are read back from the
                            // component id to make each error line traceable.
                            provider.LeggiDatiComponente(idswh, out prenot, out cognome, out arrivo, out partenza);
                            errori += "Arrivo - Id:" + elemento.idswh + " Prenotazione:" + prenot.ToString() + " Arrivo:" + arrivo.ToShortDateString() + " Partenza:" + partenza.ToShortDateString() + Environment.NewLine;
                            errori += elemento.errore + Environment.NewLine;
                        }
                    }
                    foreach (var elemento in ricevuto.partenze)
                    {
                        if (elemento.successo == false)
                        {
                            int idswh = Convert.ToInt32(elemento.idswh);
                            int prenot;
                            string cognome;
                            DateTime arrivo;
                            DateTime partenza;
                            provider.LeggiDatiComponente(idswh, out prenot, out cognome, out arrivo, out partenza);
                            errori += "Partenza - Id:" + elemento.idswh + " Prenotazione:" + prenot.ToString() + " Arrivo:" + arrivo.ToShortDateString() + " Partenza:" + partenza.ToShortDateString() + Environment.NewLine;
                            errori += elemento.errore + Environment.NewLine;
                        }
                    }
                }
            }
            // Success needs a reply and no error lines; errors go to a file, and a missing reply
            // gets its own warning.
            if (string.IsNullOrEmpty(errori) && risultato != null)
                MessageBox.Show("Invio effettuato con successo!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
            else
            {
                if (risultato != null)
                {
                    errori = "PRENDERE VISIONE DEGLI ERRORI:" + Environment.NewLine + errori;
                    // The error file has the same name as the XML file with a .TXT extension and
                    // is opened right after writing.
                    string nomefile = cartella + "\\" + StrutturaCorrente.CodiceInvioIstat + "_" + AnnoCorrente.ToString("0000") + MeseCorrente.ToString("00") + ".TXT";
                    StreamWriter sw = new StreamWriter(nomefile);
                    sw.Write(errori);
                    sw.Flush();
                    sw.Close();
                    Varie.ProcessStart(nomefile);
                }
                else
                {
                    MessageBox.Show("ATTENZIONE! Nessuna risposta dal portale!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                }
            }
        }
        /// <summary>
        /// Writes a monthly fixed-width text file with one arrival record per guest and one
        /// departure record per leaving guest, for each day of the chosen month.
        /// </summary>
        private void FileMensileFirenze()
        {
            if (!RichiestaMese())
                return;
            string cartella = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\Telematici\IstatMensili";
            // File name is just year and month, such as 202403.txt, and an older file is deleted
            // first.
            string file = cartella + "\\" + AnnoCorrente.ToString("0000") + MeseCorrente.ToString("00") + ".txt";
            if (!Directory.Exists(cartella))
                Directory.CreateDirectory(cartella);
            if (File.Exists(file))
                File.Delete(file);
            StreamWriter sw = new StreamWriter(file);
            DateTime datainizio = new DateTime(AnnoCorrente, MeseCorrente, 1);
            DateTime datafine = datainizio.AddMonths(1).AddDays(-1);
            string codicenazione = "100000100";
            var dati = provider.CaricaSchede(StrutturaCorrente.Id, datainizio, datafine);
            ObservableCollection<PartenzeBasilicata> partenze = provider.CaricaPartenzeBasilicata(StrutturaCorrente.Id, datainizio, datafine);
            // Availability is computed for every day before its records, so the rooms section of
            // lead guests uses that day's figures.
            for (DateTime giorno = datainizio; giorno <= datafine; giorno = giorno.AddDays(1))
            {
                movimentoBean movimento = new movimentoBean();
                movimento.data = giorno.ToString("yyyyMMdd");
                movimento.struttura = new strutturaBean();
                if (provider.GiornoChiusura(StrutturaCorrente.Id,giorno))
                    movimento.struttura.apertura = "NO";
                else
                    movimento.struttura.apertura = "SI";
                int totlettidisponibiligiorno = 0;
                int totcamere = 0;
                int totcamereoccupate = 0;
                provider.CalcolaDisponibilita(StrutturaCorrente.Id,giorno, out totcamere, out totcamereoccupate, out totlettidisponibiligiorno);
                movimento.struttura.cameredisponibili = totcamere.ToString();
                movimento.struttura.camereoccupate = totcamereoccupate.ToString();
                movimento.struttura.lettidisponibili = totlettidisponibiligiorno.ToString();
                if (dati.Where(x => x.Data == giorno).Count() != 0)
                {
                    List<arrivoBean> listaarrivi = new List<arrivoBean>();
                    foreach (var elemento in dati.Where(x => x.Data == giorno))
                    {
                        int contatore = 0;
                        foreach (var elemento2 in elemento.Componenti.OrderBy(o => o.Id))
                        {
                            contatore++;
                            arrivoBean arrivo = new arrivoBean();
                            arrivo.idswh = elemento2.IdPrenotazioniComponenti.ToString();
                            string tipo = string.Empty;
                            if (contatore == 1)
                            {
                                if (elemento.swGruppoEffettivo.GetValueOrDefault())
                                    if (elemento.Componenti.Count() == 1)
                                        tipo = "16";
                                    else
                                        tipo = "18";
                                else
                                    if (elemento.Componenti.Count() == 1)
                                    tipo = "16";
                                else
                                    tipo = "17";
                            }
                            else
                            {
                                if (elemento.swGruppoEffettivo.GetValueOrDefault())
                                    tipo = "20";
                                else
                                    tipo = "19";
                            }
                            arrivo.tipoalloggiato = tipo;
                            if (tipo == "19" || tipo == "20")
                                arrivo.idcapo = elemento.Componenti.First().IdPrenotazioniComponenti.ToString();
                            else
                                arrivo.idcapo = string.Empty;
                            arrivo.cognome = CorreggiNome(elemento2.Anagrafica.Cognome).PadRight(50);
                            arrivo.nome = CorreggiNome(elemento2.Anagrafica.Nome).PadRight(30);
                            // Sex is coded 2 for F and 1 for anything else, including empty.
                            arrivo.sesso = (elemento2.Anagrafica.Sesso == "F" ? "2" : "1");
                            // This format wants dates as dd/MM/yyyy.
                            arrivo.datanascita = elemento2.Anagrafica.DataNascita.Value.ToString("dd/MM/yyyy");
                            if (!elemento2.Anagrafica.LuogoNascita.StartsWith("Z"))
                            {
                                // The extra true argument asks FormaCodiceComune for the variant
                                // this format uses.
                                arrivo.comunenascita = RicercaComuneProvider.FormaCodiceComune(elemento2.Anagrafica.LuogoNascita,true);
                                arrivo.statonascita = codicenazione;
                            }
                            else
                            {
                                // Foreign birthplaces fill the 11-wide municipality field with
                                // this fixed text.
                                arrivo.comunenascita = "000000000  ";
                                arrivo.statonascita = RicercaComuneProvider.FormaCodiceStato(elemento2.Anagrafica.LuogoNascita);
                            }
                            if (string.IsNullOrEmpty(elemento2.Anagrafica.Cittadinanza))
                                arrivo.cittadinanza = codicenazione;
                            else
                                arrivo.cittadinanza = RicercaComuneProvider.FormaCodiceStato(elemento2.Anagrafica.Cittadinanza);
                            if (!elemento2.Anagrafica.ComuneLegale.StartsWith("Z"))
                            {
                                arrivo.luogoresidenza = RicercaComuneProvider.FormaCodiceComune(elemento2.Anagrafica.ComuneLegale, true);
                                arrivo.statoresidenza = codicenazione;
                            }
                            else
                            {
                                // For foreign residence only the state is set; luogoresidenza
                                // stays unset.
                                arrivo.statoresidenza = RicercaComuneProvider.FormaCodiceStato(elemento2.Anagrafica.ComuneLegale);
                            }
                            arrivo.tipoturismo = "Non specificato";
                            arrivo.mezzotrasporto = "Non specificato";
                            arrivo.canaleprenotazione = "Non specificato";
                            arrivo.titolostudio = "Non specificato";
                            arrivo.professione = "Non specificato";
                            listaarrivi.Add(arrivo);
                        }
                    }
                    // Layout: type 2, arrival date 10, fillers for surname 50 and name 30, sex 1,
                    // birth date 10, birth municipality 11, birth state 9, citizenship 9,
                    // residence 11, residence state 9, four fillers of 50, 5, 20 and 9, a 10-wide
                    // slot, tourism and transport 30 each, rooms section, a 0, id 10 and record
                    // kind.
                    foreach (var item in listaarrivi)
                    {
                        string record = Libreria.FunzioniStringhe.PadRight(item.tipoalloggiato, 2);
                        record += giorno.ToString("dd/MM/yyyy");
                        record += Libreria.FunzioniStringhe.PadRight(50);
                        record += Libreria.FunzioniStringhe.PadRight(30);
                        record += Libreria.FunzioniStringhe.PadRight(item.sesso, 1);
                        record += Libreria.FunzioniStringhe.PadRight(item.datanascita, 10);
                        record += Libreria.FunzioniStringhe.PadRight(item.comunenascita, 11);
                        record += Libreria.FunzioniStringhe.PadRight(item.statonascita, 9);
                        record += Libreria.FunzioniStringhe.PadRight(item.cittadinanza, 9);
                        record += Libreria.FunzioniStringhe.PadRight(item.luogoresidenza, 11);
                        record += Libreria.FunzioniStringhe.PadRight(item.statoresidenza, 9);
                        record += Libreria.FunzioniStringhe.PadRight(50);
                        record += Libreria.FunzioniStringhe.PadRight(5);
                        record += Libreria.FunzioniStringhe.PadRight(20);
                        record += Libreria.FunzioniStringhe.PadRight(9);
                        record += Libreria.FunzioniStringhe.PadRight(10);
                        record += Libreria.FunzioniStringhe.PadRight(item.tipoturismo, 30);
                        record += Libreria.FunzioniStringhe.PadRight(item.mezzotrasporto, 30);
                        // Only lead guests, types 16, 17 and 18, carry rooms: three digits
                        // occupied, three digits rooms, four digits beds; the others get zeros.
                        switch (item.tipoalloggiato)
                        {
                            case "16":
                            case "17":
                            case "18":
                                totcamereoccupate = provider.GetCamereOccupate(item.idswh);
                            // For one licence code occupied rooms are capped at 11 and the free
                            // count is 11 minus occupied with a fixed bed figure: 4 occupied gives
                            // 004, 007, 0025.
                            if (InfoGlobali.LicenzaUso == "889")
                            {
                                    if (totcamereoccupate > 11)
                                        totcamereoccupate = 11;
                                    var totcamerelibere = 11- totcamereoccupate;
                                    if (totcamerelibere < 0)
                                        totcamerelibere = 0;
                                record += totcamereoccupate.ToString("000");
                                record += totcamerelibere.ToString("000");
                                record += "0025";
                            }
                            else
                            {
                                // Otherwise the counts from GetCamereOccupate and the day's
                                // availability are written as they are.
                                record += totcamereoccupate.ToString("000");
                                record += totcamere.ToString("000");
                                record += totlettidisponibiligiorno.ToString("0000");
                            }
                            break;
                            default:
                                record += "000";
                                record += "000";
                                record += "0000";
                                break;
                        }
                        // Trailing part: a 0, the id padded to 10, and 1 marking an arrival
                        // record.
                        record += "0";
                        record += Libreria.FunzioniStringhe.PadRight(item.idswh, 10);
                        record += "1";
                        sw.WriteLine(record);
                    }
                }
                if (partenze.Where(x => x.Data == giorno).Count() != 0)
                {
                    List<partenzaBean> listapartenze = new List<partenzaBean>();
                    // Departures are written in order of their record id.
                    foreach (var elemento in partenze.Where(x => x.Data == giorno).OrderBy(o => o.IdSchedina))
                    {
                        partenzaBean partenza = new partenzaBean();
                        partenza.idswh = elemento.IdComponente.ToString();
                        partenza.tipoalloggiato = elemento.Tipo;
                        partenza.arrivo = elemento.DataArrivo.ToString("dd/MM/yyyy");
                        listapartenze.Add(partenza);
                    }
                    foreach (var item in listapartenze)
                    {
                        string record = Libreria.FunzioniStringhe.PadRight(item.tipoalloggiato, 2);
                        record += Libreria.FunzioniStringhe.PadRight(item.arrivo, 10);
                        // The guest's details come from the stored arrival of the same id, so a
                        // departure repeats the data sent at arrival.
                        var arrivo = provider.GetMovimentoArrivo(item.idswh);
                        record += Libreria.FunzioniStringhe.PadRight(50);
                        record += Libreria.FunzioniStringhe.PadRight(30);
                        record += Libreria.FunzioniStringhe.PadRight(arrivo.sesso, 1);
                        record += Libreria.FunzioniStringhe.PadRight(arrivo.datanascita, 10);
                        record += Libreria.FunzioniStringhe.PadRight(arrivo.comunenascita, 11);
                        record += Libreria.FunzioniStringhe.PadRight(arrivo.statonascita, 9);
                        record += Libreria.FunzioniStringhe.PadRight(arrivo.cittadinanza, 9);
                        record += Libreria.FunzioniStringhe.PadRight(arrivo.luogoresidenza, 11);
                        record += Libreria.FunzioniStringhe.PadRight(arrivo.statoresidenza, 9);
                        record += Libreria.FunzioniStringhe.PadRight(50);
                        record += Libreria.FunzioniStringhe.PadRight(5);
                        record += Libreria.FunzioniStringhe.PadRight(20);
                        record += Libreria.FunzioniStringhe.PadRight(9);
                        // The departure day takes the 10-wide slot that arrival records leave
                        // empty.
                        record += giorno.ToString("dd/MM/yyyy");
                        record += Libreria.FunzioniStringhe.PadRight(arrivo.tipoturismo, 30);
                        record += Libreria.FunzioniStringhe.PadRight(arrivo.mezzotrasporto, 30);
                        record += "000";
                        record += "000";
                        record += "0000";
                        record += "0";
                        record += Libreria.FunzioniStringhe.PadRight(item.idswh, 10);
                        // Departure records end with 2 and carry zero rooms.
                        record += "2";
                        sw.WriteLine(record);
                    }
                }
            }
            sw.Flush();
            sw.Close();
            MessageBox.Show("File generato correttamente", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
        }

        /// <summary>
        /// Writes the monthly XML for Siena by hand: one riga element per row from the provider,
        /// with origin, day, arrivals and departures.
        /// </summary>
        private void FileMensileProvinciaSiena()
        {
            if (!RichiestaMese())
                return;
            // Foreign origins need the code mapping loaded here; Italian origins use the province
            // code of the row.
            var arrivi = provider.CaricaNazioniTuriweb();
            var dati = provider.CaricaDatiTuriweb(StrutturaCorrente.Id, AnnoCorrente, MeseCorrente);
            string cartella = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\Telematici\IstatMensili";
            string file = cartella + "\\" + StrutturaCorrente.CodiceInvioIstat + "_" + AnnoCorrente.ToString("0000") + MeseCorrente.ToString("00") + ".XML";
            if (!Directory.Exists(cartella))
                Directory.CreateDirectory(cartella);
            StreamWriter sw = new StreamWriter(file);
            string record = string.Empty;
            string virgolette = "\"";
            // The root declares the message namespace and schema location written as literal text.
            sw.WriteLine("<messaggio-turiweb xmlns=" + virgolette + "http://www.w4b.it/turiweb" + virgolette);
            sw.WriteLine("xmlns:xsi=" + virgolette + "http://www.w3.org/2001/XMLSchema-instance" + virgolette);
            sw.WriteLine("xsi:schemaLocation=" + virgolette + "http://www.w4b.it/turiweb http://www.w4b.it/turiweb/turiweb.xsd" + virgolette + ">");
            sw.WriteLine("<report id-struttura=" + virgolette + StrutturaCorrente.CodiceInvioIstat + virgolette + ">");
            sw.WriteLine("<riepilogo-mensile anno=" + virgolette + AnnoCorrente.ToString("0000") + virgolette + " mese=" + virgolette + MeseCorrente.ToString() + virgolette+">");
            bool swpresentati = false;
            foreach (var item in dati)
            {
                record = "<riga provenienza=";
                // Z-prefixed origins are foreign and must have a mapped code, padded to 3
                // characters.
                if (item.Codice != null && item.Codice.StartsWith("Z"))
                {
                    var codice = arrivi.FirstOrDefault(x => x.CodiceCatastale == item.Codice);
                    // A missing mapping stops the loop after a message; the file is still closed
                    // and then deleted.
                    if (codice == null || string.IsNullOrEmpty(codice.CodiceAuto))
                    {
                        MessageBox.Show("Controllare il codice Turiweb della nazione " + item.Codice, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        swpresentati = true;
                        break;
                    }
                    record += virgolette + codice.CodiceAuto.PadRight(3) + virgolette;
                }
                else
                {
                    var codice = ListaComuni.FirstOrDefault(x => x.CodiceCatastale == item.Codice);
                    // Italian origins are written as an underscore followed by the row's province
                    // code.
                    record += virgolette + "_" + item.CodiceProvincia + virgolette;
                }
                record += " giorno=" + virgolette + item.Giorno.ToString() + virgolette;
                string arr= item.Arrivi.ToString();
                if (item.Arrivi==0)
                    arr= "0";
                record += " arrivi=" + virgolette + arr + virgolette;
                string par = item.Partenze.ToString();
                if (item.Partenze == 0)
                    par = "0";
                record += " partenze=" + virgolette + par + virgolette;
                record += " />";
                sw.WriteLine(record);
            }
            sw.WriteLine("</riepilogo-mensile>");
            sw.WriteLine("</report>");
            sw.WriteLine("</messaggio-turiweb>");
            sw.Close();
            // swpresentati marks the failed case, where the partial file is removed instead of
            // reporting success.
            if (swpresentati)
                File.Delete(file);
            else
                MessageBox.Show("File generato correttamente", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
        }
        /// <summary>
        /// Writes the monthly fixed-width file for the older SA rules: one line per guest of each
        /// open day that has movement.
        /// </summary>
        private void FileMensileProvinciaSalerno()
        {
            if (!RichiestaMese())
                return;
            var province = RicercaComuneProvider.GetProvince();
            string cartella = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\Telematici\IstatMensili";
            if (ListaStrutture.Count() > 1)
                cartella += @"\" + StrutturaCorrente.Descrizione;

            // The code is padded to 12 characters in the file name, then underscore, year and
            // month.
            string file = cartella + "\\" + Libreria.FunzioniStringhe.PadRight(StrutturaCorrente.CodiceInvioIstat, 12) + "_" + AnnoCorrente.ToString("0000") + MeseCorrente.ToString("00") + ".TXT";
            if (!Directory.Exists(cartella))
                Directory.CreateDirectory(cartella);
            StreamWriter sw = new StreamWriter(file);
            string record = string.Empty;
            DateTime datainiziomese = new DateTime(AnnoCorrente,MeseCorrente,1);
            DateTime datafinemese = datainiziomese.AddMonths(1).AddDays(-1);
            // DataCalcolo is saved because it is the loop variable; it is restored and reloaded at
            // the end.
            DateTime datacalcoloorig = DataCalcolo;
            Mouse.OverrideCursor = Cursors.Wait;
            DataCalcolo = datainiziomese;
            for (;DataCalcolo<=datafinemese;DataCalcolo=DataCalcolo.AddDays(1))
            {
                // Closed days contribute no lines.
                if (!provider.GiornoChiusura(StrutturaCorrente.Id, DataCalcolo))
                {
                    int totcamere = 0;
                    int totcamereOccupate = 0;
                    int totLetti = 0;
                    provider.CalcolaDisponibilita(StrutturaCorrente.Id, DataCalcolo, out totcamereOccupate, out totcamere, out totLetti);
                    // Loads each day with guest detail because every line is per guest.
                    CaricaDati(true);
                    // Only rows with movement are used, but each of their guests produces a line.
                    foreach (var item in DatiModello.ListaStranieri.Where(x=>x.Arrivi != 0 || x.Partenze != 0))
                    {
                        Comuni nazione = ListaComuni.First(x => x.CodiceCatastale == item.Codice);
                        foreach (var diastatprov in item.Lista)
                        {
                            // Line: quote, code padded 12, arrival yyyy/MM/dd, departure or
                            // 0000/00/00, eight-character origin, guest id in 5 digits, two room
                            // counts in 5 digits, quote. Nations fill the origin with the
                            // three-digit EPT code and 00000.
                            record = "'" + Libreria.FunzioniStringhe.PadRight(StrutturaCorrente.CodiceInvioIstat, 12) + diastatprov.DataArrivo.ToString("yyyy/MM/dd")+ (diastatprov.DataPartenza.HasValue ? diastatprov.DataPartenza.Value.ToString("yyyy/MM/dd") : "0000/00/00") + nazione.CodiceNazioneEpt.ToString("000") + "00000" + diastatprov.IdPrenotazioniComponenti.ToString("00000") + totcamereOccupate.ToString("00000") + totcamere.ToString("00000")+ "'";
                            sw.WriteLine(record);
                        }
                            
                    }
                    foreach (var item in DatiModello.ListaItaliani.Where(x => x.Arrivi != 0 || x.Partenze != 0))
                    {
                        Province provincia = province.First(x => x.CodiceAuto == item.Codice);
                        foreach (var diastatprov in item.Lista)
                        {
                            // Italian origin is 000, the three-digit province code and 00, the
                            // same eight characters as a nation.
                            record = "'" + Libreria.FunzioniStringhe.PadRight(StrutturaCorrente.CodiceInvioIstat, 12) + diastatprov.DataArrivo.ToString("yyyy/MM/dd") + (diastatprov.DataPartenza.HasValue ? diastatprov.DataPartenza.Value.ToString("yyyy/MM/dd") : "0000/00/00") + "000" + provincia.CodiceIstat.ToString("000") + "00" + diastatprov.IdPrenotazioniComponenti.ToString("00000")+ totcamereOccupate.ToString("00000") + totcamere.ToString("00000") + "'";
                            sw.WriteLine(record);
                        }
                    }
                }
            }
            sw.Close();
            // Reloading restores DatiModello and the lists to the day the user was on.
            DataCalcolo = datacalcoloorig;
            CaricaDati(true);
            // The cursor is set to the arrow rather than to a saved value.
            Mouse.OverrideCursor = Cursors.Arrow;
            MessageBox.Show("File generato correttamente", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
        }
        /// <summary>
        /// Writes the monthly fixed-width file selected by the MINORI flag: one line per guest of
        /// each stay in the month, with document and tax-code fields.
        /// </summary>
        private void FileMensileComuneMinori()
        {
            if (!RichiestaMese())
                return;
            // Exemptions come from the tax parameters and supply the tax code when set.
            Parametritassasoggiorno ParametriTassaSoggiorno = LibreriaHotel.DataAccess.LibreriaHotelProvider.GetParametriTassaSoggiorno(StrutturaCorrente.Id);
            string cartella = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\Telematici\IstatMensili";
            if (ListaStrutture.Count() > 1)
                cartella += @"\" + StrutturaCorrente.Descrizione;

            // File name is year and month, such as 202403.TXT, in a subfolder per structure when
            // there are several.
            string file = cartella + "\\" + AnnoCorrente.ToString("0000") + MeseCorrente.ToString("00") + ".TXT";
            if (!Directory.Exists(cartella))
                Directory.CreateDirectory(cartella);
            StreamWriter sw = new StreamWriter(file);
            string record = string.Empty;
            DateTime datainizio = new DateTime(AnnoCorrente, MeseCorrente, 1);
            DateTime datafine = datainizio.AddMonths(1).AddDays(-1);
            string codicenazione = "100000100";
            Mouse.OverrideCursor = Cursors.Wait;
            var dati = provider.CaricaSchede(StrutturaCorrente.Id, datainizio, datafine);
            // Stays are processed in the order the provider returns them; the lead-guest rule is
            // the same as in the Gies export.
            foreach (var item in dati)
            {
                int contatore = 0;
                foreach (var item2 in item.Componenti)
                {
                    contatore++;
                    record = string.Empty;
                    string tipo = string.Empty;
                    if (contatore == 1)
                    {
                        if (item.swGruppoEffettivo.GetValueOrDefault())
                            if (item.Componenti.Count() == 1)
                                tipo = "16";
                            else
                                tipo = "18";
                        else
                            if (item.Componenti.Count() == 1)
                            tipo = "16";
                        else
                            tipo = "17";
                    }
                    else
                    {
                        if (item.swGruppoEffettivo.GetValueOrDefault())
                            tipo = "20";
                        else
                            tipo = "19";
                    }
                    record += tipo;
                    // Short dates follow the current culture's pattern.
                    record += item.Data.ToShortDateString();
                    record += CorreggiNome(item2.Anagrafica.Cognome).PadRight(50);
                    record += CorreggiNome(item2.Anagrafica.Nome).PadRight(30);
                    // A guest without sex stops the export with a message naming the guest.
                    if (string.IsNullOrEmpty(item2.Anagrafica.Sesso))
                    {
                        MessageBox.Show("Controllare i dati anagrafici di " + item2.Anagrafica.RagionprineVane+"(Id:"+ item2.Anagrafica.Id.ToString()+")");
                        return;
                    }
                    // F gives 2, any other value gives 1.
                    if (item2.Anagrafica.Sesso.PadRight(1) == "F")
                        record += "2";
                    else
                        record += "1";
                    record += item2.Anagrafica.DataNascita.Value.ToShortDateString();
                    // Municipality codes are followed by the fixed state code; foreign births
                    // leave 11 spaces and give the state.
                    if (!item2.Anagrafica.LuogoNascita.StartsWith("Z"))
                    {
                        record += RicercaComuneProvider.FormaCodiceComune(item2.Anagrafica.LuogoNascita, true);
                        record += codicenazione;
                    }
                    else
                    {
                        record += new string(' ', 11);
                        record += RicercaComuneProvider.FormaCodiceStato(item2.Anagrafica.LuogoNascita);
                    }
                    if (string.IsNullOrEmpty(item2.Anagrafica.Cittadinanza))
                        record += codicenazione;
                    else
                        record += RicercaComuneProvider.FormaCodiceStato(item2.Anagrafica.Cittadinanza);
                    if (!item2.Anagrafica.ComuneLegale.StartsWith("Z"))
                    {
                        record += RicercaComuneProvider.FormaCodiceComune(item2.Anagrafica.ComuneLegale, true);
                        record += codicenazione;
                    }
                    else
                    {
                        record += new string(' ', 11);
                        record += RicercaComuneProvider.FormaCodiceStato(item2.Anagrafica.ComuneLegale);
                    }
                    // Fifty spaces fill a field that is not recorded.
                    record += new string(' ', 50);
                    // Non-lead guests get 34 spaces, the width of the 5-wide document type, the
                    // 20-wide number and 9 more, because only lead guests carry document data.
                    if (tipo == "19" || tipo == "20")
                    {
                        record += new string(' ', 34);
                    }
                    else
                    {
                        record += item2.Anagrafica.DocumentoTipo.PadRight(5);
                        record += item2.Anagrafica.DocumentoNumero.PadRight(20);

                        if (!item2.Anagrafica.DocumentoLuogoRilascio.StartsWith("Z"))
                        {
                            record += RicercaComuneProvider.FormaCodiceComune(item2.Anagrafica.DocumentoLuogoRilascio);
                        }
                        else
                        {
                            record += RicercaComuneProvider.FormaCodiceStato(item2.Anagrafica.DocumentoLuogoRilascio);
                        }
                    }
                    // Departure date of the guest in short-date form.
                    record += item2.DataPartenza.ToShortDateString();
                    string codicetassa = string.Empty;
                    // An exemption with a reduction code decides the tax code first.
                    if (!string.IsNullOrEmpty(item2.EsenzioneTassaSoggiorno))
                    {
                        Esenzionitassasoggiorno esenzione = ParametriTassaSoggiorno.ListaEsenzioni.FirstOrDefault(x => x.Codice == item2.EsenzioneTassaSoggiorno);
                        if (esenzione != null)
                        {
                            if (!string.IsNullOrEmpty(esenzione.CodiceRiduzione))
                                codicetassa = esenzione.CodiceRiduzione;
                        }
                    }
                    // Without an exemption code the stay is checked against two date windows: 22
                    // December to 9 January, then 1 April to 5 November.
                    if (string.IsNullOrEmpty(codicetassa))
                    {
                        DateTime data1 = new DateTime(item2.DataArrivo.Year, 12, 22);
                        DateTime data2 = new DateTime(item2.DataArrivo.Year + 1, 1, 9);
                        // Arrivals on 1 to 9 January belong to the window that began the previous
                        // December, so both bounds move back one year.
                        if (item2.DataArrivo.Month == 1 && item2.DataArrivo.Day <= 9)
                        {
                            data1 = data1.AddYears(-1);
                            data2 = data2.AddYears(-1);
                        }
                        // A stay matches when it starts on or before the window end and its last
                        // night, departure minus one day, is on or after the start: arriving 20
                        // December and leaving 23 December has a last night of the 22nd and
                        // matches.
                        if (item2.DataArrivo <= data2 && item2.DataPartenza.AddDays(-1) >= data1)
                            codicetassa = "2118";
                        else
                        {
                            // The second window is checked only when the first did not match.
                            data1 = new DateTime(item2.DataArrivo.Year, 4, 1);
                            data2 = new DateTime(item2.DataArrivo.Year, 11, 5);
                            if (item2.DataArrivo <= data2 && item2.DataPartenza.AddDays(-1) >= data1)
                                codicetassa = "2102";
                        }
                    }
                    // The tax code, possibly empty, is padded to 82 characters to end the record.
                    record += codicetassa.PadRight(82);
                    sw.WriteLine(record);
                }
            }
            sw.Close();
            Mouse.OverrideCursor = Cursors.Arrow;
            MessageBox.Show("File generato correttamente", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
        }
        /// <summary>
        /// Prints the report for the whole month of DataIstatFiltro.
        /// </summary>
        internal void StampaDatiPositano()
        {
            DataInizioFiltro = new DateTime(DataIstatFiltro.Year, DataIstatFiltro.Month, 1);
            DataFineFiltro = DataInizioFiltro.AddMonths(1).AddDays(-1);
            Cursor cur = Mouse.OverrideCursor;
            Mouse.OverrideCursor = Cursors.Wait;
           var listaperiodoc= provider.CaricaDatiPositano(StrutturaCorrente.Id, DataInizioFiltro, DataFineFiltro);
            List<ParametriReport> parametri = new List<ParametriReport>();
            ParametriReport par = new ParametriReport();
            par = new ParametriReport();
            par.Nome = "Intestazione";

            par.Valore = "Riepilogo dati Positano dal " + DataInizioFiltro.ToShortDateString() + " al " + DataFineFiltro.ToShortDateString();
            parametri.Add(par);
            Mouse.OverrideCursor = cur;
            ElsatixRepo elsatix = new ElsatixRepo("IstatHotel", listaperiodoc, "DatiPositano.rdlc", parametri);
            elsatix.ShowDialog();
        }

        /// <summary>
        /// Replaces lowercase accented vowels with the plain vowel and an apostrophe, then trims:
        /// an accented final o with a trailing space becomes o' without the space.
        /// </summary>
        private string CorreggiNome(string testo)
        {
            testo = testo.Replace("à", "a'");
            testo = testo.Replace("è", "e'");
            testo = testo.Replace("é", "e'");
            testo = testo.Replace("ì", "i'");
            testo = testo.Replace("ò", "o'");
            testo = testo.Replace("ù", "u'");
            return testo.Trim();
        }

        #region Metodi Sicila
        /// <summary>
        /// Submits the current day to the Sicilian service: login, arrivals, departures, end of
        /// day, logout; the user decides whether to go on after a failed step.
        /// </summary>
        private void FileRegioneSicilia()
        {
            // Fills the shared user code and password fields used by every following call.
            provider.GetDatiStruttura(StrutturaCorrente.Id, ref codiceutente, ref password);
            if (LoginSicila())
            {
                // 0 sends arrivals, 1 departures; after a failure the user decides whether to go
                // on.
                bool risultato=InviaDatiSicilia(0);
                if (risultato) {
                    risultato=InviaDatiSicilia(1);
                    if (risultato)
                    {
                        ChiudiGiornata();
                    }
                    else
                    {
                        MessageBoxResult intendeseguire = MessageBox.Show("Errore durante l'invio delle partenze, chiudo la giornata?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
                        if (intendeseguire == MessageBoxResult.No)
                            return;
                        ChiudiGiornata();
                    }
                }
                else
                {
                    MessageBoxResult intendeseguire = MessageBox.Show("Errore durante l'invio degli arrivi, continuo con le partenze?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
                    if (intendeseguire == MessageBoxResult.No)
                        return;
                    risultato =InviaDatiSicilia(1);
                    if (risultato)
                        ChiudiGiornata();
                    else
                    {
                        intendeseguire = MessageBox.Show("Errore durante l'invio delle partenze, chiudo la giornata?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
                        if (intendeseguire == MessageBoxResult.No)
                            return;
                        ChiudiGiornata();
                    }
                }
                // Logout and the success message come after all branches that did not return.
                LogoutSicilia();
                MessageBox.Show("Invio completato con successo");
            }
        }

        /// <summary>
        /// Sends the end-of-day message for DataCalcolo and shows an error when it fails.
        /// </summary>
        private bool ChiudiGiornata()
        {
            bool esito = true;
            // The date is sent at ten o'clock with a literal Z suffix: a DataCalcolo at midnight
            // gives T10:00:00.000Z.
            XDocument giornata = new XDocument(
                new XElement("EndDayPmsDTO",
                new XElement("HotelCode", codiceutente),
                new XElement("CurrentDate", DataCalcolo.AddHours(10).ToString("yyyy-MM-ddTHH:mm:ss.000Z"))));
            Dictionary<string, string> data = new Dictionary<string, string>();
            SenddataSicilia("entity/enddayfrompms", "POST", data, giornata.ToString(), out esito,true);
            if (!esito)
                MessageBox.Show("Errore durante la chiusura della giornata");
            return esito;
        }

        /// <summary>
        /// Sends the day's arrivals when i is 0 or departures otherwise, as XML built from the
        /// provider's stay records.
        /// </summary>
        private bool InviaDatiSicilia(int i)
        {
            bool esito = true;
            Dictionary<string, string> data = new Dictionary<string, string>();
            // A selects arrivals and P departures.
            List<StayPmsDTO> dati = provider.CaricaDatiSicilia(StrutturaCorrente.Id, DataCalcolo, codiceutente,i==0 ? "A" :"P");
            if (dati.Count > 0)
            {
                StaysPmsDTO datiinvio = new StaysPmsDTO();
                datiinvio.Stay = dati;
                // The data are serialized to a file and read back to obtain the XML text sent as
                // body.
                string file = creaStream(datiinvio);
                XmlDocument doc1 = new XmlDocument();
                doc1.Load(file);
                string stringadainviare = doc1.InnerXml;
                try
                {
                    // Arrivals are added and departures sent as updates of the same stays.
                    var a = SenddataSicilia(i == 0 ? "stay/addfrompms" : "stay/updatefrompms", "POST", data, stringadainviare, out esito, true);
                    if (!esito)
                        return esito;
                }
                catch (Exception ex)
                {
                    // An exception is shown with the step it happened in, and the method continues
                    // to return true.
                    StringBuilder messaggio = new StringBuilder("Errore : ");
                    messaggio.Append(ex.Message);
                    messaggio.AppendLine("occorso durante l'invio");
                    messaggio.Append(i == 0 ? " degli arrivi" : "delle partenze");
                    MessageBox.Show(messaggio.ToString());
                }
            }
            // Reached when there were no records or the call did not report a failure.
            return true;
        }
/// <summary>
/// Serializes the stays to the IstatC59 folder and returns the file path.
/// </summary>
string creaStream(StaysPmsDTO datiinvio)
        {
            XmlSerializer ser = new XmlSerializer(typeof(StaysPmsDTO));
            string cartella = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\Telematici\IstatC59";
            if (ListaStrutture.Count() > 1)
                cartella += @"\" + StrutturaCorrente.Descrizione;
            // Named after DataIstatFiltro as yyyyMMdd.xml, so arrivals and departures of the same
            // day reuse one file name and the second overwrites the first.
            string nomefile = cartella + @"\" + DataIstatFiltro.ToString("yyyyMMdd") + ".xml";
            if (!Directory.Exists(cartella))
                Directory.CreateDirectory(cartella);
            XmlWriter writer = XmlWriter.Create(nomefile);
            ser.Serialize(writer, datiinvio);
            writer.Flush();
            writer.Close();
            return nomefile;
        }
        /// <summary>
        /// Clears the token, then logs in with the user code and password sent as headers; a
        /// successful call stores the new token.
        /// </summary>
        private bool  LoginSicila()
        {
            bool esito = true;
            tokenSicilia = string.Empty;
            Dictionary<string, string> data = new Dictionary<string, string>();
            data.Add("UserId", codiceutente);
            data.Add("Password", password);
            // Login goes without the Authorization header; SenddataSicilia captures the token from
            // the reply headers.
            SenddataSicilia("auth/login", "GET", data, null, out esito,false);
            return esito;
        }

        /// <summary>
        /// Logs out with the current token.
        /// </summary>
        private void LogoutSicilia()
        {
            bool esito;
            Dictionary<string, string> data = new Dictionary<string, string>();
            data.Add("UserId", codiceutente);
            StreamReader reader = SenddataSicilia("auth/logout", "POST", data, null, out esito,true);
            reader.Close();
        }

        /// <summary>
        /// Sends one request to the Sicilian service with the given headers and optional XML body;
        /// returns a reader over the reply, or null when a WebException occurs, in which case esito
        /// is false and the reply's text is shown.
        /// </summary>
        private StreamReader SenddataSicilia(string operazione,string method,Dictionary<string,string> headerdata,string datixml,out bool esito,bool swauth)
        {
            esito = true;
            StreamReader sr = null;
            try
            {
                string url = endpointsicilia + operazione;
                HttpWebRequest request = WebRequest.Create(url) as HttpWebRequest;
                request.Method = method;
                // A new header collection per request, filled from the dictionary passed in.
                request.Headers = new WebHeaderCollection();
                    foreach (KeyValuePair<string,string> skh in headerdata)
                        request.Headers.Add(skh.Key,skh.Value);
                    request.ContentType = "application/xml";
                // Authenticated calls send back the token stored at login.
                if (swauth)
                    request.Headers.Add("Authorization", tokenSicilia);
                    if (!string.IsNullOrEmpty(datixml))
                    {
                        // The body is encoded as ASCII, so any character outside ASCII becomes a
                        // question mark.
                        byte[] bytes = System.Text.Encoding.ASCII.GetBytes(datixml);
                        request.ContentLength = bytes.Length;
                        Stream requestStream = request.GetRequestStream();
                        requestStream.Write(bytes, 0, bytes.Length);
                        requestStream.Close();
                    }
                    else
                        request.ContentLength = 0;
                    using (HttpWebResponse response = request.GetResponse() as HttpWebResponse)
                {
                    // Only the login call stores the token, read from the Authorization header of
                    // its reply.
                    if (operazione.Contains("login"))
                        tokenSicilia = response.Headers["Authorization"];
                    sr = new StreamReader(response.GetResponseStream());
                }
            }

            catch (WebException ex)
            {
                // The error reply's body is read and shown to the user.
                using (WebResponse response = ex.Response)
                {
                    HttpWebResponse httpResponse = (HttpWebResponse)response;
                    Console.WriteLine("Error code: {0}", httpResponse.StatusCode);
                    using (Stream data = response.GetResponseStream())
                    using (var reader = new StreamReader(data))
                    {
                        string text = reader.ReadToEnd();
                        
                        MessageBox.Show(text);
                        esito = false;
                    }
                }
                esito = false;
            }
            // Null when the request failed; callers rely on the esito flag to tell.
            return sr;
        }
        #endregion

    }
}
