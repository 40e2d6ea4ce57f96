/*
 * Lets the user assign specific rooms to the current detail line of a booking on a planning grid,
 * by hand or automatically. Imposta works out the counters, builds a PlanningVVM and a
 * CalendarioPlanning, loads the bookings and draws everything through disegna. applicaeffetti then
 * recounts the assigned rooms and guests from what the grid shows. A click on a grid row adds a
 * Prenotazione and a Prenotazionirisorse and consumes one unit of the matching requested type, and
 * a double-click on a highlighted booking reverses this. All paths share
 * model.PrenotazioniAssegnazione, DettaglioCorrente.ListaCamere and
 * DettaglioCorrente.ListaTipologie, and each change is followed by ridisegnaPlanning and
 * applicaeffetti.
 */
using Planning.Model;
using Planning.ControlliPlanning;
using Planning.DataAccess;
using Libreria;
using Planning.VVModel;
using Prenotazioni.Model;
using Prenotazioni.VVModel;
using System;
using System.Collections.Generic;
using System.Windows.Controls;
using System.Linq;
using Controlli;
using System.Windows;
using System.Collections.ObjectModel;
using System.Runtime.CompilerServices;
using System.Windows.Input;
using System.Windows.Media;
using System.Windows.Media.Effects;
using System.Windows.Threading;
using System.Collections;
using StackPanel = System.Windows.Controls.StackPanel;
using Tipologierisorse = Prenotazioni.Model.Tipologierisorse;
using DatiPreparazioni = Prenotazioni.Model.DatiPreparazioni;

namespace Prenotazioni
{
	/// <summary>
	/// Logica di interazione per UCPrenotazioniAssegnazione.xaml
	/// </summary>
	public partial class UCPrenotazioniAssegnazione : UserControl
	{
        /// <summary>
        /// Planning view model that supplies the rooms and bookings for the grid. Its ListaCamere
        /// is replaced whenever a type or group filter is applied, and it is disposed in
        /// btnEsci_Click.
        /// </summary>
        PlanningVVM planningvm;
        PlanningLaterale planlat;
        PlanningLaterale planlat2;
        PlanningLaterale planlattip;
        /// <summary>
        /// Full, unfiltered room list captured right after VisualizzaPlanningAssegnazione. Every
        /// filter starts again from this list, so a narrow filter can be widened later without
        /// reloading.
        /// </summary>
        ObservableCollection<Camera> listacamereassegnazione;
        /// <summary>
        /// Set once the user confirms assigning a room to a line that has no requested types left.
        /// After that the confirmation is not asked again, and on exit the flag can open the
        /// charges detail.
        /// </summary>
        bool swforzaassegnazione = false;
        /// <summary>
        /// Room counter used by the automatic assignment. It is reset from CamereAssegnate for each
        /// type and set back to 0 when a room is released.
        /// </summary>
        int camereoccupate = 0;
        CalendarioPlanning cp;
        /// <summary>
        /// One horizontal panel reused on every redraw. It holds the left side panel, the grid and
        /// the right side panel, in that order.
        /// </summary>
        StackPanel stkassegnazione = new StackPanel();
        /// <summary>
        /// Colour of the first booking of this line found in applicaeffetti. New bookings take it
        /// so they look like the existing ones. It stays null until such a booking has been seen.
        /// </summary>
        string colore = null;
        PrenotazioniVVM model = null;
		public UCPrenotazioniAssegnazione()
		{

		}
        /// <summary>
        /// Imposta runs after InitializeComponent because it uses the named elements btnDettaglio
        /// and FrameCorpoAssegnazione.
        /// </summary>
        public UCPrenotazioniAssegnazione(PrenotazioniVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
            Imposta();
        }
        private void Imposta()
        {
            Mouse.OverrideCursor = Cursors.Wait;
            if (model.ItemCorrente.ListaDettaglio.Count() < 2) btnDettaglio.Visibility = Visibility.Hidden;  
            // The preselected type filter is kept only when the line asks for at most one type and
            // the hotel setting swFiltroAssegnazione is true. In that case the grid opens already
            // filtered to it (see the filter applied after the room list is captured).
            if (model.DettaglioCorrente.ListaTipologie.Count > 1 || model.DatiGeneraliHotel.swFiltroAssegnazione != true) model.TipologiaAssegnazione = null;
            // Rooms still to assign are the pending type quantities plus the rooms already listed
            // that start with the stay (no own start date, or a start equal to arrival). For
            // example, types with quantities 2 and 1 plus one room at arrival give 4. Rooms that
            // join midway are not counted.
            model.ItemCorrente.CamereDaAssegnare = model.DettaglioCorrente.ListaTipologie.Sum(x => x.Quantita) + model.DettaglioCorrente.ListaCamere.Where(x => x.DataInizio == null || x.DataInizio == model.DettaglioCorrente.DataArrivo).Count();
            // Guests are counted the same way, and a type whose NumeroOspiti is null adds 0.
            model.ItemCorrente.OspitiDaAssegnare = model.DettaglioCorrente.ListaTipologie.Sum(x => x.NumeroOspiti ?? 0) + model.DettaglioCorrente.ListaCamere.Where(x => x.DataInizio == null || x.DataInizio == model.DettaglioCorrente.DataArrivo).Sum(x => x.NumeroOspiti);
            model.CambioTipologiaEvent += new PrenotazioniVVM.CambioTipologiaEventHandler(model_CambioTipologiaEvent);
            PlanningProvider planningdb = new PlanningProvider();
            planningvm = new PlanningVVM(planningdb);
            // Rooms of this line that begin with the booking (own start equal to
            // ItemCorrente.DataInizio, or no own start). They are passed to
            // VisualizzaPlanningAssegnazione together with the rooms of the other lines.
            IEnumerable<int> listainarrivo = model.DettaglioCorrente.ListaCamere.Where(x => x.DataInizio == model.ItemCorrente.DataInizio || x.DataInizio == null).Select(x => x.IdRisorsa);
            DateTime datainiziopren = model.DettaglioCorrente.DataArrivo;
            // The overlap window ends on the last night, not on the departure day. With arrival on
            // the 10th and departure on the 13th, the window runs from the 10th to the 12th.
            // Another line's room overlaps when its start is before the 12th and its end is after
            // the 10th.
            DateTime datafinepren = model.DettaglioCorrente.DataPartenza.AddDays(-1);
            // Rooms held by the other lines of the same booking whose stay overlaps this one. A
            // room's own dates win over bridator line's dates when set, and rooms flagged as a new
            // arrival are left out.
            IEnumerable<int> listacg = new ObservableCollection<int>(model.ItemCorrente.ListaDettaglio.Where(x => x.CodiceHash != model.DettaglioCorrente.CodiceHash)
                                                                  .SelectMany(dettagli => dettagli.ListaCamere,
                                                                              (dettagli, camere) => new { dettagli, camere })
                                                                  .Where(a => (a.camere.DataInizio != null ? a.camere.DataInizio < datafinepren : a.dettagli.DataArrivo < datafinepren) &&
                                                                              (a.camere.DataFine != null ? a.camere.DataFine > datainiziopren : a.dettagli.DataPartenza > datainiziopren) &&
                                                                              (a.camere.swNuovoArrivo != null ? (bool)a.camere.swNuovoArrivo == false : true))
                                                                  .Select(a => a.camere.IdRisorsa).Distinct());
            cp = new CalendarioPlanning(planningvm);
            // ImpostaCoefficienti must run before GiorniPlanning, because the number of days is
            // the fixed width 656 divided by LarghezzaCoefficiente and truncated by the cast. A
            // coefficient of 41 gives 16 days.
            cp.ImpostaCoefficienti();
            planningvm.GiorniPlanning = (int)(656 / cp.LarghezzaCoefficiente);
            // The grid starts GiorniPreAssegnazione days before arrival, so the stays just before
            // this one are visible.
            planningvm.DataInizio = model.DettaglioCorrente.DataArrivo.AddDays(-model.GiorniPreAssegnazione);
            // Bookings are loaded only when the shared list is empty. Assignments already added to
            // model.PrenotazioniAssegnazione therefore survive a rebuild triggered from
            // btnDettaglio_Click.
            if (model.PrenotazioniAssegnazione == null || model.PrenotazioniAssegnazione.Count == 0) model.PrenotazioniAssegnazione = planningvm.GetPrenotazion();
            planningvm.VisualizzaPlanningAssegnazione(model.DettaglioCorrente.DataArrivo, model.DettaglioCorrente.DataPartenza, model.DettaglioCorrente.Id, (int)model.ItemCorrente.IdStrutturaRicettiva, listainarrivo, listacg);
            // Captured before the type filter below, so listacamereassegnazione always holds every
            // room.
            listacamereassegnazione = planningvm.ListaCamere;
            // The grid copies the planning start date so its columns line up with the bookings of
            // planningvm.
            cp.DataInizio = planningvm.DataInizio;
            // With the context menu removed, the grid only reacts through the click handlers of
            // this control.
            cp.ContextMenu = null;
            cp.Background = Brushes.Transparent;
            StackPanel stackpanel = new StackPanel();
            stackpanel.Orientation = Orientation.Horizontal;
            // Only the type filter is applied at build time. The group filter
            // RaggruppamentoAssegnazione is applied in model_CambioTipologiaEvent.
            if (model.TipologiaAssegnazione != null) planningvm.ListaCamere = new ObservableCollection<Camera>(listacamereassegnazione.Where(x => x.IdTipologia == model.TipologiaAssegnazione.Id));
            disegna();
            Mouse.OverrideCursor = Cursors.Arrow;
        }
        /// <summary>
        /// Called by the view model when the type or group selection changes. It restarts from the
        /// full list, applies the type filter and then the group filter to that result, so the two
        /// combine. It returns early if the event fires before Imposta has created planningvm.
        /// </summary>
        private void model_CambioTipologiaEvent(object sender)
        {
            if (planningvm == null) return;
            if (model.TipologiaAssegnazione == null) planningvm.ListaCamere = listacamereassegnazione;
            else planningvm.ListaCamere = new ObservableCollection<Camera>(listacamereassegnazione.Where(x => x.IdTipologia == model.TipologiaAssegnazione.Id));
            if (model.RaggruppamentoAssegnazione != null) planningvm.ListaCamere = new ObservableCollection<Camera>(planningvm.ListaCamere.Where(x => x.Raggruppamento == model.RaggruppamentoAssegnazione));
            disegna();
        }
        /// <summary>
        /// Rebuilds both side panels on every call and reuses the same grid instance. The side rows
        /// follow cp.GetListaCamere, which keeps each room label on the same row as its grid line.
        /// </summary>
        private void disegna()
        {
            // Clearing comes first because the same cp instance is added again below, and a WPF
            // element can't be added to a panel that already holds it.
            stkassegnazione.Children.Clear();
            stkassegnazione.Orientation = Orientation.Horizontal;
            planlat = new PlanningLaterale(planningvm);
            planlat2 = new PlanningLaterale(planningvm);
            planlat.Width = 150;
            stkassegnazione.Height = FrameCorpoAssegnazione.Height;
            planlat.Refresh();
            planlat2.Refresh();
            planlat.RemoveBinding();
            planlat2.RemoveBinding();
            // This first call works on the objects of the previous drawing. The call after
            // ridisegnaPlanning recounts the bookings that were just drawn, and its totals are the
            // ones that remain.
            applicaeffetti();
            // Preparation data is read once for the nights of the stay (arrival up to the night
            // before departure), then filtered per room inside the loop.
            ObservableCollection<DatiPreparazioni> datipreparazione = model.GetDatiPreparazione(model.DettaglioCorrente.DataArrivo, model.DettaglioCorrente.DataPartenza.AddDays(-1));
            foreach (Camera item in cp.GetListaCamere())
            {
                ObservableCollection<DatiPreparazioni> datipreparazionecamera = new ObservableCollection<DatiPreparazioni>(datipreparazione.Where(x => x.IdRisorsa == item.Id));
                // The previous note comes from the latest preparation entry arriving before this
                // arrival. The next note comes from the earliest entry arriving on or after
                // departure. Either note is an empty string when no entry exists.
                DatiPreparazioni precedente = datipreparazione.Where(x => x.IdRisorsa == item.Id && x.DataArrivo < model.DettaglioCorrente.DataArrivo).OrderByDescending(x => x.DataArrivo).FirstOrDefault();
                DatiPreparazioni successivo = datipreparazione.Where(x => x.IdRisorsa == item.Id && x.DataArrivo >= model.DettaglioCorrente.DataPartenza).OrderBy(x => x.DataArrivo).FirstOrDefault();
                string notaprecedente = precedente != null ? precedente.Nota : string.Empty;
                string notasuccessiva = successivo != null ? successivo.Nota : string.Empty;
                if (!string.IsNullOrEmpty(notaprecedente)) planlat.SetTooltip(item.Id, notaprecedente);
                // The left panel shows code, type and the previous note, with a tooltip only when
                // that note is non-empty. The right panel gets only the code and the next note.
                planlat.SetDati(item.Id, item.Codice, item.Tipologia, notaprecedente);
                planlat2.SetDati(item.Id, item.Codice, notasuccessiva);
            }
            planlat.Width = 150;
            // Room names are hidden on the right panel, so the codes appear only on the left.
            planlat2.NascondiCamere();
            planlat.SettaAssegnazione();
            cp.PreviewMouseLeftButtonDown += cp_MouseLeftButtonDown;
            stkassegnazione.Children.Add(planlat);
            stkassegnazione.Children.Add(cp);
            stkassegnazione.Children.Add(planlat2);
            FrameCorpoAssegnazione.Background = Brushes.Transparent;
            FrameCorpoAssegnazione.Children.Clear();
            FrameCorpoAssegnazione.Children.Add(stkassegnazione);
            // Draws model.PrenotazioniAssegnazione, the shared list that manual, double-click and
            // automatic assignment all change.
            cp.ridisegnaPlanning(model.PrenotazioniAssegnazione);
            applicaeffetti();
        }
        /// <summary>
        /// Recomputes the assigned counters from zero by walking the grid objects, counting only
        /// those belonging to the current detail line. For example, two objects with 2 and 3 guests
        /// give CamereAssegnate 2 and OspitiAssegnati 5. Matching objects get a black shadow and
        /// the double-click release handler, and every planning object loses its context menu.
        /// </summary>
        private void applicaeffetti()
        {
            model.ItemCorrente.OspitiAssegnati = 0;
            model.ItemCorrente.CamereAssegnate = 0;
            foreach (var item in cp.GetOggetti())
            {
                if (item is OggettoPlanning)
                {
                    OggettoPlanning tempobj = (item as OggettoPlanning);
                    if (tempobj.IdDettaglio == model.DettaglioCorrente.Id)
                    {
                        model.ItemCorrente.CamereAssegnate++;
                        model.ItemCorrente.OspitiAssegnati += (int)tempobj.prenotazione.Ospiti;
                        DropShadowEffect glow = new DropShadowEffect();
                        glow.Color = Colors.Black;
                        if(colore == null) colore = tempobj.prenotazione.Colore;
                        tempobj.MouseDoubleClick += tempobj_MouseDoubleClick;
                        tempobj.Effect = glow;
                    }
                    if (tempobj != null)
                    {
                        tempobj.ContextMenu = null;
                    }
                }
            }
        }
        /// <summary>
        /// Maps the click to a grid row with riga and takes the room at that index in the displayed
        /// planningvm.ListaCamere. A row outside the list throws ArgumentOutOfRangeException, which
        /// the catch below turns into an ignored click.
        /// </summary>
        void cp_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            CalendarioPlanning a = sender as CalendarioPlanning;
            // Clicks in the right-hand strip are ignored. With a frame width of 1000, a left panel
            // of 150 and a scrollbar of 17, any click past x = 833 returns.
            if (Mouse.GetPosition(FrameCorpoAssegnazione).X > FrameCorpoAssegnazione.Width - planlat.DesiredSize.Width - System.Windows.SystemParameters.ScrollWidth) return;
            try
            {
                Camera camera = planningvm.ListaCamere[(int)riga(a)];
                // A room is refused if the grid already shows it for this line, or if the shared
                // list already holds it for this line.
                if (a.EsistePrenotazione(camera.Id, model.DettaglioCorrente.Id) || model.PrenotazioniAssegnazione.FirstOrDefault(x => x.IdRisorsa == camera.Id && x.IdDettaglio == model.DettaglioCorrente.Id) != null)
                {
                    MessageBox.Show("Camera già assegnata", Libreria.InfoGlobali.TitoloMessaggio);
                    return;
                }
                // The requested type is matched on the room's type. If the line has no types at
                // all, the user confirms once (unless CamereDaAssegnare is 0) and an empty
                // description is filled from the room type. If the line has types but none
                // matches, the first type is used.
                Prenotazionitipologie tipologie = model.DettaglioCorrente.ListaTipologie.FirstOrDefault(x => x.IdTipologieRisorse == camera.IdTipologia);
                if (tipologie == null)
                {
                    if (model.DettaglioCorrente.ListaTipologie.Count == 0)
                    {
                        if(!swforzaassegnazione && model.ItemCorrente.CamereDaAssegnare != 0)
                        {
                            MessageBoxResult res = System.Windows.MessageBox.Show("Camere assegnate superiori alle camere da assegnare! Confermi l'assegnazione?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
                            if (res == MessageBoxResult.No) return;
                        }
                        swforzaassegnazione = true;
                        if(string.IsNullOrEmpty(model.DettaglioCorrente.Descrizione)) model.DettaglioCorrente.Descrizione = model.ListaTipologieCamere.FirstOrDefault(x => x.Id == model.GetIdTipologia(camera.Codice)).Descrizione;
                    }
                    else tipologie = model.DettaglioCorrente.ListaTipologie.First();
                }
                int temposp = 0;
                // Default guests per room is the type's guests divided by bridator quantity, with
                // integer division. 5 over 2 gives 2.
                if (tipologie != null && tipologie.NumeroOspiti != null) temposp = (int)tipologie.NumeroOspiti / tipologie.Quantita;
                Tipologierisorse tiporisorsa = model.ListaTipologieCamere.FirstOrDefault(x => x.Id == camera.IdTipologia);
                if(tiporisorsa != null)
                {
                    // When the type gives no default, the room type's NumeroLetti is proposed
                    // instead.
                    if(temposp == 0 && FunzioniNumeriche.ToInt((int?)tiporisorsa.NumeroLetti) != 0) temposp = (int)tiporisorsa.NumeroLetti;
                }
                InputBox inbox = new InputBox("Numero ospiti", Controlli.TipoTexbox.Intero, 1);
                inbox.Valore = temposp;
                if (inbox.ShowDialog())
                {
                    // Entering 0 cancels the assignment without changing anything.
                    if (inbox.ValoreIntero == 0) return;
                    bool swcontrollo = true;
                    if (tiporisorsa != null)
                    {
                        // Limits apply only when they are non-zero. With a minimum of 1 and a
                        // maximum of 3, entering 4 shows the error and nothing is added.
                        if(FunzioniNumeriche.ToInt((int?)tiporisorsa.NumeroLettiMin) != 0 && inbox.ValoreIntero < FunzioniNumeriche.ToInt((int?)tiporisorsa.NumeroLettiMin)) swcontrollo = false;
                        if (FunzioniNumeriche.ToInt((int?)tiporisorsa.NumeroLettiMax) != 0 && inbox.ValoreIntero > FunzioniNumeriche.ToInt((int?)tiporisorsa.NumeroLettiMax)) swcontrollo = false;
                        if (!swcontrollo) MessageBox.Show("Numero ospiti errato!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    }
                    if (swcontrollo)
                    {
                        Prenotazione p = new Prenotazione();
                        p.IdRisorsa = camera.Id;
                        p.IdDettaglio = (int)model.DettaglioCorrente.Id;
                        p.Descrizione = model.ItemCorrente.Descrizione;
                        p.DataInizio = model.DettaglioCorrente.DataArrivo;
                        p.DataFine = model.DettaglioCorrente.DataPartenza;
                        // The booking runs from arrival to departure, while the occupation
                        // (Impegno) ends the night before departure, matching the overlap window
                        // used in Imposta.
                        p.DataInizioImpegno = model.DettaglioCorrente.DataArrivo;
                        p.DataFineImpegno = model.DettaglioCorrente.DataPartenza.AddDays(-1);
                        p.CodiceRisorsa = camera.Codice;
                        p.Ospiti = inbox.ValoreIntero;
                        p.Colore = colore;
                        model.PrenotazioniAssegnazione.Add(p);
                        // The room record copies the preparation and governess-note fields from
                        // the matched type. They stay null on the path where the line has no
                        // types.
                        model.DettaglioCorrente.ListaCamere.Add(new Prenotazionirisorse() { IdRisorsa = camera.Id, CodiceRisorsa = camera.Codice, NumeroOspiti = inbox.ValoreIntero, IdPrenotazioniDettaglio = (int)model.DettaglioCorrente.Id,
                                                                                            IdPreparazioneCamera = tipologie?.IdPreparazioneCamera,
                                                                                            NoteGovernante = tipologie?.NoteGovernante,
                                                                                            DataNoteGovernante = tipologie?.DataNoteGovernante
                                                                                         });
                        if (model.DettaglioCorrente.ListaTipologie != null && model.DettaglioCorrente.ListaTipologie.Count > 0)
                        {
                            // The type is looked up again because it may still be null on the
                            // no-types path. With an empty list nothing is decremented.
                            tipologie = model.DettaglioCorrente.ListaTipologie.FirstOrDefault(x => x.IdTipologieRisorse == camera.IdTipologia);
                            if (tipologie == null) tipologie = model.DettaglioCorrente.ListaTipologie.First();
                            // The type is removed when bridator quantity reaches zero, so later lookups
                            // on it fall back to the first remaining type.
                            tipologie.Quantita--;
                            tipologie.NumeroOspiti = tipologie.NumeroOspiti - inbox.ValoreIntero;
                            if (tipologie.Quantita == 0) model.DettaglioCorrente.ListaTipologie.Remove(tipologie);
                        }
                        // The grid is redrawn first so that applicaeffetti counts the new booking.
                        a.ridisegnaPlanning(model.PrenotazioniAssegnazione);
                        applicaeffetti();
                    }
                }
            }
            catch (ArgumentOutOfRangeException)
            {
                return;
            }
        }
        /// <summary>
        /// Converts the mouse Y to a room index. It adds the vertical scroll offset, removes the
        /// two header rows of height AltezzaCoefficiente, divides by the row height and truncates.
        /// With a row height of 20, Y = 75 and no scrolling, (75 - 40) / 20 = 1.75 gives row 1.
        /// </summary>
        private double riga(CalendarioPlanning ui)
        {
            Point pt = Mouse.GetPosition(ui);
            pt.Y += ui.Scrollbar.VerticalOffset;
            int riga = (int)Math.Truncate((pt.Y - cp.AltezzaCoefficiente * 2) / cp.AltezzaCoefficiente);
            return riga;
        }
        /// <summary>
        /// Releases a room from this line. It drops the shared booking for that room, gives the
        /// quantity and guests back to the room's type, then removes the room from the grid and
        /// from the line's room list before redrawing.
        /// </summary>
        void tempobj_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            OggettoPlanning op = sender as OggettoPlanning;
            if (op == null) return;
            int idtipologia;
            // Matches on the room id alone, taking the first booking of that room in the shared
            // list.
            Prenotazione priservauguale = model.PrenotazioniAssegnazione.FirstOrDefault(x => x.IdRisorsa == op.prenotazione.IdRisorsa);
            if (priservauguale != null) 
            {
                model.PrenotazioniAssegnazione.Remove(priservauguale);
                // The type comes from the room code through GetIdTipologia, whether or not a
                // shared booking was found.
                idtipologia = model.GetIdTipologia(priservauguale.CodiceRisorsa);
            }
            else
            {
                idtipologia = model.GetIdTipologia(op.prenotazione.CodiceRisorsa);
            }
            Prenotazionitipologie tipologie = model.DettaglioCorrente.ListaTipologie.FirstOrDefault(x => x.IdTipologieRisorse == idtipologia);
            if (tipologie == null)
            {
                // When the type is no longer requested, a new entry is created from
                // model.ListaCamere with 0 guests, and the increment and addition below fill in
                // its values.
                tipologie = new Prenotazionitipologie() { IdTipologieRisorse = model.ListaCamere.FirstOrDefault(x => x.Codice == op.prenotazione.CodiceRisorsa).IdTipologieRisorse, NumeroOspiti = 0 };
                model.DettaglioCorrente.ListaTipologie.Add(tipologie);
            }
            tipologie.Quantita++;
            // Releasing a room gives bridator quantity and guests back to bridator type, which reverses the
            // decrement done on assignment.
            tipologie.NumeroOspiti = tipologie.NumeroOspiti + op.prenotazione.Ospiti;            
            cp.rimuoviPrenotazione(new Prenotazione { IdRisorsa = op.prenotazione.IdRisorsa, IdDettaglio = model.DettaglioCorrente.Id });
            Prenotazionirisorse pr = model.DettaglioCorrente.ListaCamere.FirstOrDefault(x => x.IdRisorsa == op.prenotazione.IdRisorsa);
            model.DettaglioCorrente.ListaCamere.Remove(pr);
            cp.ridisegnaPlanning(model.PrenotazioniAssegnazione);
            // The automatic-assignment counter is reset so it does not keep counting a room that
            // is no longer assigned.
            if (camereoccupate > 0) camereoccupate = 0;
            applicaeffetti();
        }
        /// <summary>
        /// Detaching the handler before closing stops the view model from calling back into this
        /// control. The detach works with a new delegate because delegates compare equal by target
        /// and method. If an assignment was forced and the line has no charge with service type
        /// "A", the charges detail is opened.
        /// </summary>
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.CambioTipologiaEvent -= new PrenotazioniVVM.CambioTipologiaEventHandler(model_CambioTipologiaEvent);
            planningvm.Dispose();
            model.ChiudiPageAssegnazione();
            if (swforzaassegnazione && model.DettaglioCorrente.ListaAddebiti.FirstOrDefault(x => x.Servizio.htlTipoServizio == "A") == null) model.RichiamoDettaglioAddebiti();
        }
        private void button1_Click(object sender, RoutedEventArgs e)
        {
            AssegnazioneAutomatica();
        }
        /// <summary>
        /// Works on a copy of the requested types, so entries removed from ListaTipologie do not
        /// disturb the foreach. qttnotti is the total number of rooms requested when the method
        /// starts.
        /// </summary>
        public void AssegnazioneAutomatica()
        {
            ObservableCollection<Prenotazionitipologie> pretipols = new ObservableCollection<Prenotazionitipologie>(model.DettaglioCorrente.ListaTipologie);
            int qttnotti = pretipols.Sum(x => x.Quantita);
            foreach (Prenotazionitipologie pretipol in pretipols)
            {
                // Guests per room use integer division: 5 guests over 2 rooms give 2 each.
                int temposp = (int)(pretipol.NumeroOspiti / pretipol.Quantita);
                Camera camerascelta = null;
                if (model.TipologiaAssegnazione != null)
                {
                    // The first pass, used only while a type filter is set, fills free rooms of
                    // the filter type from the currently displayed list.
                    ObservableCollection<Camera> listaprenotazioni = new ObservableCollection<Camera>(planningvm.ListaCamere.Where(x => x.IdTipologia == model.TipologiaAssegnazione.Id));
                    foreach (Camera cameracasuale in listaprenotazioni)
                    {
                        // A room counts as free only when no line at all holds it in the shared
                        // list.
                        if (model.PrenotazioniAssegnazione.FirstOrDefault(x => x.IdRisorsa == cameracasuale.Id) == null)
                        {
                            camerascelta = cameracasuale;
                            Prenotazione p = new Prenotazione();
                            p.IdRisorsa = camerascelta.Id;
                            p.IdDettaglio = (int)model.DettaglioCorrente.Id;
                            p.Descrizione = model.ItemCorrente.Descrizione;
                            p.DataInizio = model.DettaglioCorrente.DataArrivo;
                            p.DataFine = model.DettaglioCorrente.DataPartenza;
                            p.DataInizioImpegno = model.DettaglioCorrente.DataArrivo;
                            p.DataFineImpegno = model.DettaglioCorrente.DataPartenza.AddDays(-1);
                            p.CodiceRisorsa = camerascelta.Codice;
                            p.Ospiti = temposp;
                            p.Colore = colore;
                            model.PrenotazioniAssegnazione.Add(p);
                            // Unlike manual assignment, this room record carries no preparation or
                            // governess-note fields.
                            model.DettaglioCorrente.ListaCamere.Add(new Prenotazionirisorse() { IdRisorsa = camerascelta.Id, CodiceRisorsa = camerascelta.Codice, NumeroOspiti = temposp, IdPrenotazioniDettaglio = model.DettaglioCorrente.Id });
                            camereoccupate++;
                            if (model.DettaglioCorrente.ListaTipologie != null && model.DettaglioCorrente.ListaTipologie.Count > 0)
                            {
                                pretipol.Quantita--;
                                pretipol.NumeroOspiti = pretipol.NumeroOspiti - temposp;
                                if (pretipol.Quantita == 0)
                                {
                                    model.DettaglioCorrente.ListaTipologie.Remove(pretipol);
                                    break;
                                }
                            }
                        }
                    }
                }
                // The whole run stops at a type that differs from the filter type while the filter
                // type is itself among the requested types.
                if ((model.TipologiaAssegnazione != null && pretipol.IdTipologieRisorse != model.TipologiaAssegnazione.Id) && (pretipols.FirstOrDefault(x => x.IdTipologieRisorse == model.TipologiaAssegnazione.Id) != null))  break;
                ObservableCollection<Camera> listaprenotazioni2 = new ObservableCollection<Camera>(listacamereassegnazione.Where(x => x.IdTipologia == pretipol.IdTipologieRisorse));
                // Candidates are the full list's rooms of this type, followed by rooms of other
                // types ordered by Ordine. A type with too few rooms of its own therefore takes
                // rooms of other types.
                listaprenotazioni2 = new ObservableCollection<Camera>(listaprenotazioni2.Concat(listacamereassegnazione.Where(x => x.IdTipologia != pretipol.IdTipologieRisorse).OrderBy(x => x.Ordine)));
                // CamereAssegnate is updated only by applicaeffetti, which runs after the loop.
                // Each type therefore starts counting from the total assigned when the method was
                // entered.
                camereoccupate = model.ItemCorrente.CamereAssegnate;
                while (camereoccupate < qttnotti && camereoccupate < listaprenotazioni2.Count && pretipol.Quantita > 0)
                {
                    foreach (Camera cameracasuale in listaprenotazioni2)
                    {
                        if (model.PrenotazioniAssegnazione.FirstOrDefault(x => x.IdRisorsa == cameracasuale.Id) == null)
                        {
                            camerascelta = cameracasuale;
                            Prenotazione p = new Prenotazione();
                            p.IdRisorsa = camerascelta.Id;
                            p.IdDettaglio = (int)model.DettaglioCorrente.Id;
                            p.Descrizione = model.ItemCorrente.Descrizione;
                            p.DataInizio = model.DettaglioCorrente.DataArrivo;
                            p.DataFine = model.DettaglioCorrente.DataPartenza;
                            p.DataInizioImpegno = model.DettaglioCorrente.DataArrivo;
                            p.DataFineImpegno = model.DettaglioCorrente.DataPartenza.AddDays(-1);
                            p.CodiceRisorsa = camerascelta.Codice;
                            p.Ospiti = temposp;
                            p.Colore = colore;
                            model.PrenotazioniAssegnazione.Add(p);
                            model.DettaglioCorrente.ListaCamere.Add(new Prenotazionirisorse() { IdRisorsa = camerascelta.Id, CodiceRisorsa = camerascelta.Codice, NumeroOspiti = temposp, IdPrenotazioniDettaglio = model.DettaglioCorrente.Id });
                            camereoccupate++;
                            if (model.DettaglioCorrente.ListaTipologie != null && model.DettaglioCorrente.ListaTipologie.Count > 0)
                            {
                                pretipol.Quantita--;
                                pretipol.NumeroOspiti = pretipol.NumeroOspiti - temposp;
                                if (pretipol.Quantita == 0)
                                {
                                    model.DettaglioCorrente.ListaTipologie.Remove(pretipol);
                                    break;
                                }
                            }
                        }
                    }
                    // This break makes the while body run at most once, so bridator condition only
                    // decides whether the single pass happens.
                    break;
                }
                // If a type found no room at all, the remaining types are not tried.
                if(camerascelta == null)
                {
                    break;
                }
            }
            // The grid is redrawn and the counters recomputed only once, after every type has been
            // processed.
            cp.ridisegnaPlanning(model.PrenotazioniAssegnazione);
            applicaeffetti();
            int totntti = 0;
            // Summing over the copy includes types already removed from ListaTipologie with
            // quantity 0, so only unmet rooms remain. For example, 3 requested with 2 free rooms
            // leaves 1 and shows the warning.
            foreach (Prenotazionitipologie tip in pretipols) totntti += tip.Quantita;
            if(totntti > 0) MessageBox.Show("ATTENZIONE! Camere insufficienti!");
        }
        /// <summary>
        /// After the detail dialog is confirmed, the type filter is set to the room type of the
        /// first remaining requested type, or to null when none remain. The whole view is then
        /// rebuilt through Imposta.
        /// </summary>
        private void btnDettaglio_Click(object sender, RoutedEventArgs e)
        {
            WPFPrenotazioniDettagli dettaglio = new WPFPrenotazioniDettagli(model);
            dettaglio.ShowDialog();
            if (dettaglio.DialogResult != true) return;
            model.TipologiaAssegnazione = null;
            if (model.DettaglioCorrente.ListaTipologie != null && model.DettaglioCorrente.ListaTipologie.Count() != 0) model.TipologiaAssegnazione = model.ListaTipologieCamere.FirstOrDefault(x => x.Id == model.DettaglioCorrente.ListaTipologie.First().IdTipologieRisorse);
            Imposta();
        }
    }
}
