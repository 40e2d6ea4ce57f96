/*
 * The planning board's model. The constructor reads the hotel settings through the provider.
 * VisualizzaPlanning loads the rooms and room rows from DataInizio for GiorniPlanning days and
 * raises the events the calendar and side controls listen to. The DataInizio and StrutturaCorrente
 * setters reload the board themselves when AbilitaVisualizza is set. Operations go through the
 * provider, show a message box on failure and set CanRefresh back to true, which the 30-second
 * timer checks before reloading. A single row is redrawn by raising CancellaPrenotazioneEvent,
 * reloading the row, then raising DisegnaPrenotazioneEvent; other pages are opened through
 * MainWindow.NuovaPagina.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Runtime.InteropServices;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Threading;
using Libreria;
using LibreriaHotel;
using LibreriaHotel.Model;
using Main;
using Planning.ControlliPlanning;
using Planning.DataAccess;
using Planning.Model;

namespace Planning.VVModel
{
    /// <summary>The operation in progress on the planning, undone by AnnullaOperazione.</summary>
    public enum Operazione
    {
        Spostamento,
        SpostaDal,
        SpostaTutta,
        CambioPermanenza
    }

    /// <summary>
    /// The model of the planning board: rooms (rows) by days (columns) from DataInizio for
    /// GiorniPlanning days, with the room rows (Prenotazione) of the bookings that hold them, and
    /// the operations of the board's menus.
    /// </summary>
    public class PlanningVVM : ZENRELORModel
    {
        /// <summary>
        /// Each load calls CaricaDatiPlanning before GetCamere and GetPrenotazioni; keep that order
        /// when adding a load.
        /// </summary>
        PlanningProvider provider;

        public delegate void AnnullaOperazioneEventHandler(object sender);
        public delegate void DisegnaPrenotazioneEventHandler(object sender, Prenotazione prenotazione);
        public delegate void CancellaPrenotazioneEventHandler(int idprenotazione);
        public delegate void ScrolllateraleChangedEventHandler(object sender, ScrollChangedEventArgs e);
        public delegate void RefreshEventHandler();

        /// <summary>
        /// Every event starts with an empty delegate, so raising it needs no null check and does
        /// nothing when no view has subscribed.
        /// </summary>
        public event EventHandler<EventArgs> AggiornatoPlanning = delegate { };
        public event EventHandler<EventArgs> StampaPlanning = delegate { };
        public event EventHandler<EventArgs> CoefficienteZoomChanged = delegate { };
        public event AnnullaOperazioneEventHandler AnnullaOperazioneEvent = delegate { };
        public event DisegnaPrenotazioneEventHandler DisegnaPrenotazioneEvent = delegate { };
        public event CancellaPrenotazioneEventHandler CancellaPrenotazioneEvent = delegate { };
        public event ScrolllateraleChangedEventHandler ScrolllateraleChanged = delegate { };
        public event RefreshEventHandler StartRefreshEvent = delegate { };
        public event RefreshEventHandler EndRefreshEvent = delegate { };

        /// <summary>
        /// Null until AttivaTimer creates it and null again after Dispose; AttivaTimer's null check
        /// keeps a second timer from being started.
        /// </summary>
        public DispatcherTimer refreshtimer = null;
        /// <summary>
        /// The timer tick reloads only while this is true. ChiusuraCamera clears it for the time
        /// its dialog is open, and most operations set it back to true when they finish or fail.
        /// </summary>
        public bool CanRefresh { get; set; }
        public bool swPrimaVolta = true;
        public Operazione operazioneincorso;
        public Obvitix obvitix;
        public ContextMenu CalendarioMenu = new ContextMenu();
        /// <summary>
        /// The constructor never leaves this null (no setting gives 12), so
        /// PlanningLaterale.Refresh can read dimensionefont.Value.
        /// </summary>
        internal int? dimensionefont;
        /// <summary>
        /// After the constructor it is at least 5: a setting of 3, or none, gives 5; a setting of 8
        /// stays 8.
        /// </summary>
        internal int? larghezzacolonnaplanning;

        /// <summary>
        /// Gates the reloads from the DataInizio and StrutturaCorrente setters and from the timer;
        /// while it is false those setters only raise property change.
        /// </summary>
        public bool AbilitaVisualizza { get; set; }
        /// <summary>
        /// The number of day columns: loads end at DataInizio plus this many days, and
        /// RighePlanning writes this many day columns.
        /// </summary>
        public int GiorniPlanning { get; set; }
        public DateTime DataLavoro { get; set; }
        public int TipoVisualizzazionePlanning { get; set; }
        public bool? swEvidenziaFestiviPlanning { get; set; }
        /// <summary>
        /// Row height used by PlanningLaterale, whose header space is twice this value.
        /// </summary>
        public double AltezzaPerCoefficiente { get; set; }
        public double AltezzaUC { get; set; }
        public double LarghezzaUC { get; set; }

        private bool swabilitamirino;
        public bool swAbilitaMirino
        {
            get { return swabilitamirino; }
            set { swabilitamirino = value; OnPropertyChanged("swAbilitaMirino"); }
        }

        /// <summary>
        /// Starts at 2; the toolbar's zoom-out stops at 1, zoom-in has no upper limit.
        /// </summary>
        private double coefficientezoom = 2;
        /// <summary>The zoom: each step up or down moves the planning font by one point.</summary>
        public double CoefficienteZoom
        {
            get { return coefficientezoom; }
            set
            {
                coefficientezoom = value;
                OnPropertyChanged("CoefficienteZoom");
                // Raised on every set, even with the same value; PlanningLaterale rebuilds all its
                // rows on it.
                CoefficienteZoomChanged(this, EventArgs.Empty);
            }
        }

        private DateTime datainizio;
        /// <summary>The first day shown; a new day reloads the board when it is shown by itself.</summary>
        public DateTime DataInizio
        {
            get { return datainizio; }
            set
            {
                datainizio = value;
                OnPropertyChanged("DataInizio");
                // StrutturaCorrente must be set first because VisualizzaPlanning reads
                // StrutturaCorrente.Id.
                if (StrutturaCorrente != null && AbilitaVisualizza) VisualizzaPlanning();
            }
        }

        private StrutturaRicettiva strutturacorrente;
        /// <summary>The property shown (Id 0: all); choosing one reloads its groupings and the board.</summary>
        public StrutturaRicettiva StrutturaCorrente
        {
            get { return strutturacorrente; }
            set
            {
                strutturacorrente = value;
                OnPropertyChanged("StrutturaCorrente");
                // With null the field is cleared but groupings and board are not reloaded, so the
                // previous ListaRaggruppamenti stays.
                if (value == null) return;
                // RaggruppamentoCorrente is not reset here, so the grouping chosen for the
                // previous property is still passed to the next load.
                ListaRaggruppamenti = provider.GetRaggruppamenti(value.Id);
                if (AbilitaVisualizza) VisualizzaPlanning();
            }
        }

        private ObservableCollection<Camera> listacamere = new ObservableCollection<Camera>();
        public ObservableCollection<Camera> ListaCamere
        {
            get { return listacamere; }
            set { listacamere = value; OnPropertyChanged("ListaCamere"); }
        }

        private ObservableCollection<Prenotazione> listaprenotazioni = new ObservableCollection<Prenotazione>();
        public ObservableCollection<Prenotazione> ListaPrenotazioni
        {
            get { return listaprenotazioni; }
            set { listaprenotazioni = value; OnPropertyChanged("ListaPrenotazioni"); }
        }

        private ObservableCollection<int?> listaraggruppamenti;
        public ObservableCollection<int?> ListaRaggruppamenti
        {
            get { return listaraggruppamenti; }
            set { listaraggruppamenti = value; OnPropertyChanged("ListaRaggruppamenti"); }
        }

        private int? raggruppamentocorrente;
        /// <summary>The grouping of rooms shown; null shows them all.</summary>
        public int? RaggruppamentoCorrente
        {
            get { return raggruppamentocorrente; }
            // No reload here: a new grouping takes effect at the next VisualizzaPlanning.
            set { raggruppamentocorrente = value; OnPropertyChanged("RaggruppamentoCorrente"); }
        }

        public ObservableCollection<StrutturaRicettiva> ListaStrutture { get; set; }
        public ObservableCollection<Tipologierisorse> ListaTipologie { get; set; }
        public ObservableCollection<Caratteristicherisorse> ListaCaratteristiche { get; set; }

        public PlanningVVM(PlanningProvider provider)
        {
            this.provider = provider;
            // Called before any other provider read of the constructor.
            provider.CaricaDatiIniziali();
            obvitix = provider.DatiGeneraliHotel();
            ListaStrutture = provider.GetStrutture();
            ListaTipologie = provider.GetTipologie();
            ListaCaratteristiche = provider.GetCaratteristiche();
            // DataLavoro is also refreshed on each VisualizzaPlanning, so the toolbar's
            // current-week button follows the working day.
            DataLavoro = obvitix.DataLavoro;
            TipoVisualizzazionePlanning = obvitix.TipoVisualizzazionePlanning ?? 0;
            swEvidenziaFestiviPlanning = obvitix.swEvidenziaFestiviPlanning;
            GiorniPlanning = (int)provider.getgiorniplanning();
            dimensionefont = obvitix.DimensioneFontPlanning;
            if (dimensionefont == null)
                dimensionefont = 12;
            // Column width has a floor of 5, also applied when the setting is missing.
            larghezzacolonnaplanning = obvitix.LarghezzaColonnaPlanning;
            if (larghezzacolonnaplanning == null || larghezzacolonnaplanning < 5)
                larghezzacolonnaplanning = 5;
            // The timer does not exist yet; AttivaTimer must be called for periodic reloads.
            CanRefresh = true;
        }

        #region Caricamento

        /// <summary>Loads the rooms and their bookings of the current property and filters, and redraws.</summary>
        public void VisualizzaPlanning()
        {
            // EndRefreshEvent follows AggiornatoPlanning; if the provider throws, EndRefreshEvent
            // is not raised.
            StartRefreshEvent();
            // The end of the window is DataInizio plus GiorniPlanning: starting 1 March with 14
            // days passes 15 March.
            provider.CaricaDatiPlanning(DataInizio, StrutturaCorrente.Id, ListaTipologie, DataInizio.AddDays(GiorniPlanning), RaggruppamentoCorrente, ListaCaratteristiche);
            DataLavoro = provider.DatiGeneraliHotel().DataLavoro;
            ListaCamere = provider.GetCamere();
            // Both lists are replaced, not updated, so listeners see new collection objects and no
            // per-item change events.
            ListaPrenotazioni = provider.GetPrenotazioni();
            AggiornatoPlanning(this, EventArgs.Empty);
            EndRefreshEvent();
        }

        /// <summary>
        /// The board of a booking line's room assignment: the rooms of the property free from
        /// arrival to the night before departure, those of the line arriving with it (listainarrivo)
        /// always, those held by the booking's other lines (listacg) never.
        /// </summary>
        public void VisualizzaPlanningAssegnazione(DateTime dataarrivo, DateTime datapartenza, int iddettaglio, int idstruttura, IEnumerable<int> listainarrivo, IEnumerable<int> listacg)
        {
            // The load is stretched to the departure when the stay runs past the window: 1 March
            // plus 14 days gives 15 March, but a departure on 20 March loads to 20 March.
            DateTime alladata = DataInizio.AddDays(GiorniPlanning);
            if (alladata < datapartenza) alladata = datapartenza;
            // Grouping and feature filters are passed as null, so RaggruppamentoCorrente does not
            // narrow the rooms here.
            provider.CaricaDatiPlanning(DataInizio, idstruttura, ListaTipologie, alladata, null, null);
            ListaPrenotazioni = provider.GetPrenotazioni();
            // The last night is the day before departure, so a room taken from the departure day
            // on still counts as free. No event is raised; the caller redraws.
            ListaCamere = CamereLibere(provider.GetCamere(), ListaPrenotazioni, dataarrivo, datapartenza.AddDays(-1), iddettaglio, listainarrivo, listacg);
        }

        internal static ObservableCollection<Camera> CamereLibere(IEnumerable<Camera> camere, IEnumerable<Prenotazione> prenotazioni, DateTime dal, DateTime al, int iddettaglio, IEnumerable<int> listainarrivo, IEnumerable<int> listacg)
        {
            // A room is kept when it is in listainarrivo; otherwise it is dropped when in listacg
            // or when a row of another line overlaps dal..al, both ends inclusive. With dal 10 and
            // al 12, a row from 12 to 15 blocks the room, one from 13 to 15 does not. Rows of the
            // same iddettaglio never block, so the line's own room stays on the list.
            return new ObservableCollection<Camera>(camere.Where(c => listainarrivo.Contains(c.Id)
                || (!listacg.Contains(c.Id) && !prenotazioni.Any(p => p.IdRisorsa == c.Id && p.IdDettaglio != iddettaglio && p.DataInizioImpegno <= al && p.DataFineImpegno >= dal))));
        }

        /// <summary>
        /// Reads the provider's list, not ListaPrenotazioni.
        /// </summary>
        public ObservableCollection<Prenotazione> GetPrenotazion()
        {
            return provider.GetPrenotazioni();
        }

        internal ObservableCollection<DatiEventi> GetDatiEventi(DateTime datainizio)
        {
            return provider.GetDatiEventi(datainizio);
        }

        /// <summary>The room row of room <paramref name="camera"/> (its code) that holds it on that day.</summary>
        internal Prenotazione GetPrenotazione(string camera, DateTime? data)
        {
            // The code is matched case-insensitively and the first match wins; with data null both
            // date comparisons are false, so the result is null.
            return ListaPrenotazioni.FirstOrDefault(x => string.Equals(x.CodiceRisorsa, camera, StringComparison.OrdinalIgnoreCase)
                && x.DataInizioImpegno <= data && x.DataFineImpegno >= data);
        }

        /// <summary>Reloads a room row from the database in place of the one in the list.</summary>
        internal Prenotazione CaricaPrenotazione(int idprenotazione)
        {
            // ToList takes a copy so the list can be changed while looping; every row with that Id
            // is removed. If the database no longer has it, the row stays removed and null is
            // returned.
            foreach (var vecchia in ListaPrenotazioni.Where(x => x.Id == idprenotazione).ToList())
                ListaPrenotazioni.Remove(vecchia);
            Prenotazione prenotazione = provider.CaricaPrenotazione(idprenotazione);
            if (prenotazione != null) ListaPrenotazioni.Add(prenotazione);
            return prenotazione;
        }

        /// <summary>Redraws a room row (MainWindow.AggiornaPlanning after a booking is saved).</summary>
        public void DisegnaPrenotazione(int idprenotazione)
        {
            // Raised before the reload so the calendar takes off the old block even when the row
            // was deleted and nothing is redrawn.
            CancellaPrenotazioneEvent(idprenotazione);
            Prenotazione prenotazione = CaricaPrenotazione(idprenotazione);
            if (prenotazione != null) DisegnaPrenotazioneEvent(this, prenotazione);
        }

        internal void DisegnaPrenotazione(OggettoPlanning oggetto)
        {
            DisegnaPrenotazione(oggetto.prenotazione.Id);
            // Clears the hold set while the calendar operation was in progress.
            CanRefresh = true;
        }

        /// <summary>Text lines of the board: one a room, a column of three characters a day.</summary>
        internal ObservableCollection<DatiStampa> RighePlanning()
        {
            var righe = new ObservableCollection<DatiStampa>();
            // Header: "Camera" padded to ten characters, then each day number in two digits plus a
            // space, for example "01 02 03".
            string intestazione = "Camera".PadRight(10);
            for (int i = 0; i < GiorniPlanning; i++)
                intestazione += DataInizio.AddDays(i).Day.ToString("00").PadRight(3);
            righe.Add(new DatiStampa { Rigo = intestazione.TrimEnd() });
            foreach (Camera camera in ListaCamere)
            {
                string rigo = (camera.Codice ?? string.Empty).PadRight(10);
                for (int i = 0; i < GiorniPlanning; i++)
                {
                    DateTime giorno = DataInizio.AddDays(i);
                    // Only the first row found for the room and day is written; other rows on that
                    // day do not show.
                    Prenotazione p = ListaPrenotazioni.FirstOrDefault(x => x.IdRisorsa == camera.Id && x.DataInizioImpegno <= giorno && x.DataFineImpegno >= giorno);
                    string cella = p == null ? "." : (p.Descrizione ?? "#").ToUpper();
                    // Each cell is exactly two characters and a space: a free day is ". ", a row
                    // without description "# ", "Rossi" becomes "RO" and "a" becomes "A ".
                    rigo += cella.PadRight(2).Substring(0, 2) + " ";
                }
                // Trailing spaces are cut so a row ending in free days has no padding after its
                // last dot.
                righe.Add(new DatiStampa { Rigo = rigo.TrimEnd() });
            }
            return righe;
        }

        public void Stampa()
        {
            // Only raises the event; the listening view decides how to print.
            StampaPlanning(this, EventArgs.Empty);
        }

        /// <summary>The print of the licences that keep the text report of the board.</summary>
        internal void StampaObsoleta()
        {
            // The last day printed is DataInizio plus GiorniPlanning minus one: 1 March with 14
            // days gives 14 March. Without a property the first header is just "Planning ".
            var parametri = new List<ParametriReport>
            {
                new ParametriReport { Nome = "Intestazione1", Valore = "Planning " + StrutturaCorrente?.Descrizione },
                new ParametriReport { Nome = "Intestazione2", Valore = "dal " + DataInizio.ToShortDateString() + " al " + DataInizio.AddDays(GiorniPlanning - 1).ToShortDateString() }
            };
            new ElsatixRepo("Planning", RighePlanning(), "Planning.rdlc", parametri).ShowDialog();
        }

        #endregion

        #region Operazioni

        public void AnnullaOperazione()
        {
            // Listeners undo their in-progress drawing; the hold on the timer is then lifted.
            AnnullaOperazioneEvent(this);
            CanRefresh = true;
        }

        internal void ScrolllateraleChangedEvent(object sender, ScrollChangedEventArgs e)
        {
            ScrolllateraleChanged(sender, e);
        }

        internal bool IsLocked(int idprenotazionerisorsa)
        {
            // An Id not in the loaded list counts as not locked.
            Prenotazione prenotazione = ListaPrenotazioni.FirstOrDefault(x => x.Id == idprenotazionerisorsa);
            if (prenotazione == null) return false;
            // The lock is checked on the booking (IdPrenotazione), not on the room row, so every
            // row of a booking open elsewhere is blocked.
            StatoLock stato = Libreria.Lock.IsLocked("Prenotazioni", prenotazione.IdPrenotazione);
            if (stato == StatoLock.UnLocked) return false;
            // Locked shows who holds the lock; any other state other than UnLocked asks to close
            // the booking first, and both return true.
            MessageBox.Show(stato == StatoLock.Locked ? Libreria.Lock.InfoLock() : "Attenzione bisogna chiudere prima la prenotazione interessata.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            return true;
        }

        internal bool IsPrenotazioneConcorrente(int idprenotazione, int idrisorsa, DateTime datainizio, DateTime datafine)
        {
            return provider.IsPrenotazioneConcorrente(idprenotazione, idrisorsa, datainizio, datafine);
        }

        internal int? GetIdRisorsa(Prenotazione prenotazione, string risorsa)
        {
            string messaggio = string.Empty;
            // The provider fills messaggio; it is shown only when no room is found.
            int? idrisorsa = provider.GetIdRisorsa(prenotazione, risorsa, ref messaggio);
            if (idrisorsa == null)
            {
                MessageBox.Show(messaggio, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                CanRefresh = true;
            }
            return idrisorsa;
        }

        internal void SpostaPrenotazione(int idprenotazione, int idnuovacamera)
        {
            provider.SpostaPrenotazione(idprenotazione, idnuovacamera);
        }

        /// <summary>
        /// Moves a room row to another room from datainizio on: the days before stay where they are.
        /// The board is reloaded once the calendar has taken off the blocks it moved.
        /// </summary>
        internal bool SpostaPrenotazioneDal(int idprenotazione, int idrisorsa, int idnuovarisorsa, DateTime datainizio, DateTime datafine, Prenotazione nuova)
        {
            if (!provider.SpostaPrenotazioneDal(idprenotazione, idnuovarisorsa, datainizio, datafine, nuova))
                return false;
            // Queued on the calling thread's dispatcher, so the reload runs after the current
            // handler returns.
            Dispatcher.CurrentDispatcher.BeginInvoke(new Action(VisualizzaPlanning));
            return true;
        }

        /// <summary>The new departure of a room row, redrawn once the calendar has taken off its blocks.</summary>
        internal void AggiornaPermanenza(int idprenotazione, DateTime datafine)
        {
            provider.AggiornaPermanenza(idprenotazione, datafine);
            // CanRefresh becomes true before the queued redraw runs.
            Dispatcher.CurrentDispatcher.BeginInvoke(new Action(() => DisegnaPrenotazione(idprenotazione)));
            CanRefresh = true;
        }

        internal bool CambioCamera(Prenotazione prenotazione, string camera)
        {
            if (provider.CambiaCamera(prenotazione, camera, out string messaggio))
            {
                // The code is taken from the loaded room with the row's IdRisorsa; when none is
                // found, the code that was typed is kept.
                prenotazione.CodiceRisorsa = ListaCamere.FirstOrDefault(x => x.Id == prenotazione.IdRisorsa)?.Codice ?? camera;
                return true;
            }
            MessageBox.Show(messaggio, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            CanRefresh = true;
            return false;
        }

        /// <summary>Swaps the rooms of two room rows; the calendar redraws both in their new rows.</summary>
        internal bool InvertiCamera(Prenotazione prenorigine, Prenotazione prendestinazione)
        {
            if (!provider.InvertiCamera(prenorigine, prendestinazione, out string messaggio))
            {
                MessageBox.Show(messaggio, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                CanRefresh = true;
                return false;
            }
            (prenorigine.IdRisorsa, prendestinazione.IdRisorsa) = (prendestinazione.IdRisorsa, prenorigine.IdRisorsa);
            (prenorigine.CodiceRisorsa, prendestinazione.CodiceRisorsa) = (prendestinazione.CodiceRisorsa, prenorigine.CodiceRisorsa);
            return true;
        }

        internal void SpostaRiga(int idrisorsa, DateTime datainizio, DateTime datafine, string cameradestinazione)
        {
            // Success reloads the whole board; failure only shows the message. Either way the hold
            // is lifted.
            if (provider.SpostaRiga(idrisorsa, datainizio, datafine, cameradestinazione, out string messaggio))
                VisualizzaPlanning();
            else
                MessageBox.Show(messaggio, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            CanRefresh = true;
        }

        internal void CambiaColore(int idprenotazione, string colore)
        {
            provider.CambiaColore(idprenotazione, colore);
            VisualizzaPlanning();
        }

        internal bool CancellaPrenotazione(int idprenotazione)
        {
            // The row leaves ListaPrenotazioni only when the provider reports it deleted.
            bool cancellata = provider.CancellaPrenotazione(idprenotazione);
            if (cancellata)
                foreach (var p in ListaPrenotazioni.Where(x => x.Id == idprenotazione).ToList())
                    ListaPrenotazioni.Remove(p);
            CanRefresh = true;
            return cancellata;
        }

        /// <summary>Closes the room from the chosen day, where no booking holds it in the period.</summary>
        internal void ChiusuraCamera(int idrisorsa, DateTime data)
        {
            // Holds the timer so the board does not reload while the dialog is open; every path
            // reaches the reset below.
            CanRefresh = false;
            var dcchiusura = new DataContextChiusura
            {
                IdStruttura = ListaCamere.First(x => x.Id == idrisorsa).IdStrutturaRicettiva,
                IdRisorsa = idrisorsa,
                DallaDataChiusura = data,
                AllaDataChiusura = data
            };
            WPFChiusuraCamera dialog = new WPFChiusuraCamera(dcchiusura);
            dialog.WindowStartupLocation = WindowStartupLocation.CenterScreen;
            if (dialog.ShowDialog() == true)
            {
                // The closure is written only when ControlloRisorsa accepts the room for the
                // period; the id ChiusuraCamera returns is then redrawn as a room row.
                if (VarieHotel.ControlloRisorsa(0, idrisorsa, dcchiusura.DallaDataChiusura, dcchiusura.AllaDataChiusura))
                    DisegnaPrenotazione(VarieHotel.ChiusuraCamera(dcchiusura));
                else
                    MessageBox.Show("Impossibile effettuare l'operazione. Presenza di prenotazioni per la risorsa che incidono sul periodo di chiusura", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            }
            CanRefresh = true;
        }

        internal void Riapertura(int idrisorsa, DateTime datariapertura)
        {
            // Answering No leaves the room closed and does not reload.
            if (MessageBox.Show("Confermi la riapertura della camera a partire dalla data " + datariapertura.ToString("dd/MM/yyyy"), InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo) != MessageBoxResult.Yes)
                return;
            VarieHotel.RiapriCamera(idrisorsa, datariapertura);
            VisualizzaPlanning();
        }

        #endregion

        #region Altri programmi

        internal void NuovaPrenotazione(string codicerisorsa, DateTime data)
        {
            // Each of these opens another page through MainWindow.NuovaPagina with a page name, an
            // action and its arguments.
            MainWindow.NuovaPagina("Prenotazioni", "AggiungiEsterno", new object[] { codicerisorsa, data }, false);
        }

        internal void PrenotazioneRapida(int idrisorsa, DateTime data)
        {
            MainWindow.NuovaPagina("Prenotazioni", "PrenotazioneRapida", new object[] { idrisorsa, data }, false);
        }

        internal void VaiAPrenotazione(int progressivo, int idrisorsa, DateTime data)
        {
            MainWindow.NuovaPagina("Prenotazioni", "RichiamoEsternoPrenotazione", new object[] { progressivo, idrisorsa, data }, false);
        }

        internal void VaiAddebitiPrenotazione(string codicerisorsa)
        {
            MainWindow.NuovaPagina("Addebiti", "AddebitiEsterno", new object[] { codicerisorsa });
        }

        /// <summary>The bill to the chosen day: partial, or final on the departure day.</summary>
        internal void PreConto(int progressivo, DateTime data, string codicerisorsa)
        {
            MainWindow.NuovaPagina("Conto", "CalcoloEsterno", new object[] { progressivo, data, codicerisorsa });
        }

        internal void EffettuaConto(int progressivo, string codicerisorsa)
        {
            // Unlike PreConto, the bill is computed at the working day, not at a chosen one.
            MainWindow.NuovaPagina("Conto", "CalcoloEsterno", new object[] { progressivo, DataLavoro, codicerisorsa });
        }

        #endregion

        #region Timer e mouse

        /// <summary>Reloads the board every 30 seconds while it is the page in view and nothing is in progress.</summary>
        public void AttivaTimer()
        {
            // Does nothing when a timer already runs or the settings disable the planning refresh.
            if (refreshtimer != null || obvitix.swDisabilitaRefreshPlanning == true) return;
            refreshtimer = new DispatcherTimer();
            refreshtimer.Interval = new TimeSpan(0, 0, 30);
            refreshtimer.Tick += refreshtimer_Tick;
            refreshtimer.Start();
            CanRefresh = true;
        }

        private void refreshtimer_Tick(object sender, EventArgs e)
        {
            // All three must hold: no operation is holding refresh, showing is enabled and the
            // planning is the active page.
            if (CanRefresh && AbilitaVisualizza && MainWindow.GetActivePage() == "Planning") VisualizzaPlanning();
        }

        public void RiavviaTimer()
        {
            if (refreshtimer == null) return;
            // Stop then Start restarts the 30-second count, delaying the next reload.
            refreshtimer.Stop();
            refreshtimer.Start();
        }

        public void Dispose()
        {
            if (refreshtimer != null)
            {
                // Disabling stops the ticks; clearing the field lets AttivaTimer create a new
                // timer.
                refreshtimer.IsEnabled = false;
                refreshtimer = null;
            }
        }

        /// <summary>
        /// Two sequential ints, the layout of the Win32 POINT that GetCursorPos fills.
        /// </summary>
        [StructLayout(LayoutKind.Sequential)]
        private struct PuntoSchermo { public int X; public int Y; }

        [DllImport("user32.dll")]
        private static extern bool GetCursorPos(out PuntoSchermo punto);

        [DllImport("user32.dll")]
        private static extern bool SetCursorPos(int x, int y);

        /// <summary>The mouse pointer on the screen.</summary>
        public static Point GetMousePosition()
        {
            // Screen coordinates in pixels, not WPF device-independent units.
            GetCursorPos(out PuntoSchermo punto);
            return new Point(punto.X, punto.Y);
        }

        internal void SetMousePosition(double x, double y)
        {
            // The coordinates are truncated: 120.7 becomes 120.
            SetCursorPos((int)x, (int)y);
        }

        #endregion
    }
}
