/*
 * Draws a hotel planning grid in WPF, with one column per day, one row per room of
 * model.ListaCamere, and each reservation as an OggettoPlanning block positioned by its Margin on
 * stkVisualizzazione, under a month row and a day row. The shared PlanningVVM supplies dates,
 * zoom, font size, rooms and reservations and performs every data change, while this control only
 * builds and removes visuals and relays user actions to it. ridisegnaPlanning clears and rebuilds
 * everything; it runs when DataInizio is set, when the zoom changes and on Refresh. The drag
 * operations (move whole, move from a date, change length of stay) share prenotazioneinmovimento,
 * prenotazioneoriginale and model.operazioneincorso. In each of them a shadowed copy follows the
 * mouse through an extra MouseMove handler until a left click on the copy confirms or a cancel
 * removes it. model.CanRefresh is set to false while menus or drags are active and back to true
 * when they finish.
 */
using Controlli;
using LibreriaHotel;
using LibreriaHotel.DataAccess;
using LibreriaHotel.Model;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows.Documents;
using System.Windows.Input;
using System.Windows.Media;
using System.Windows.Shapes;
using Planning.Model;
using Planning.VVModel;
using Main;
using System.Collections.ObjectModel;
using Libreria;
using Border = System.Windows.Controls.Border;
using MenuItem = System.Windows.Controls.MenuItem;
using TextBlock = System.Windows.Controls.TextBlock;

namespace Planning.ControlliPlanning
{
    /// <summary>
    /// Logica di interazione per CalendarioPlanning.xaml
    /// </summary>
    public partial class CalendarioPlanning : UserControl
    {
        /// <summary>
        /// Vertical scroll offset saved by startRefresh and restored by endRefresh, so a model
        /// refresh does not move the rows the user is looking at.
        /// </summary>
        private double deltaoffset;
        /// <summary>
        /// Day read from the source block when a move-from-date starts.
        /// </summary>
        private double giornospostamento;
        /// <summary>
        /// Horizontal and vertical red lines of the mouse crosshair; both are null while the
        /// crosshair is off and are created on the first mouse move after it is enabled.
        /// </summary>
        private Line mirinoH;
        private Line mirinoV;
        private PlanningVVM model;
        /// <summary>
        /// Backing field of DataInizio; the redraw itself reads model.DataInizio, not this field.
        /// </summary>
        private DateTime datainizio;
        /// <summary>
        /// X anchor of the current drag: the fixed left margin of the copy during a move, and the
        /// reference X for the stretch during a change of stay.
        /// </summary>
        private double mouseposx;
        /// <summary>
        /// Width in pixels of one day column, taken from calcolalarghezzapercoefficiente and
        /// refreshed on each redraw and zoom change.
        /// </summary>
        private double larghezzapercoefficiente;
        /// <summary>
        /// Floating copy of the block being dragged; null when no drag is running, which the
        /// MouseMove handlers check before doing anything.
        /// </summary>
        private OggettoPlanning prenotazioneinmovimento;
        /// <summary>
        /// Block the drag started from; it stays in the panel until the drag is confirmed or is
        /// reset on cancel.
        /// </summary>
        private OggettoPlanning prenotazioneoriginale;

        public ScrollViewer Scrollbar => scrollCalendario;
        /// <summary>
        /// Scale applied to the copy during a change of stay; a new instance is created each time
        /// that operation starts, and CalendarioPlanning_PermanenzaMouse sets its ScaleX.
        /// </summary>
        public ScaleTransform scaletrasf { get; set; }
        /// <summary>
        /// Setting the date rebuilds the whole grid at once, even when the value has not changed.
        /// </summary>
        public DateTime DataInizio
        {
            get => datainizio;
            set
            {
                datainizio = value;
                ridisegnaPlanning();
            }
        }

        public double LarghezzaCoefficiente => larghezzapercoefficiente;
        /// <summary>
        /// Measured again from the current font on every read, not cached.
        /// </summary>
        public double AltezzaCoefficiente => calcolaaltezzapercoefficiente();

        /// <summary>
        /// Font size seen on the first call of calcoladimensionefont; day headers receive it as the
        /// base size to compare the zoomed size with.
        /// </summary>
        private double? dimensionefontiniziale = null;
        /// <summary>
        /// Last zoom coefficient applied to the font; it starts at 2, so a model zoom of 2 leaves
        /// the font as it is the first time.
        /// </summary>
        private int coeffzoom = 2;

        /// <summary>
        /// Wires the control to the model and, when the model already has a start date, draws the
        /// grid at once.
        /// </summary>
        public CalendarioPlanning(PlanningVVM model)
        {
            InitializeComponent();
            this.model = model;
            model.AnnullaOperazioneEvent += model_AnnullaOperazioneEvent;
            // Coefficients have to be computed before the DataInizio assignment below, because
            // that setter redraws using the column width and row height.
            impostacoefficienti();
            model.AggiornatoPlanning += model_AggiornatoPlannig;
            model.CoefficienteZoomChanged += model_CoefficienteZoomChanged;
            model.DisegnaPrenotazioneEvent += model_DisegnaPrenotazioneEvent;
            model.CancellaPrenotazioneEvent += Model_CancellaPrenotazioneEvent;
            scrollCalendario.ScrollChanged += scrollCalendario_ScrollChanged;
            scrollIntestazione.ScrollChanged += scrollIntestazione_ScrollChanged;
            // The context menu object belongs to the model; its items are rebuilt on every opening
            // by creamenucalendario.
            ContextMenu = model.CalendarioMenu;
            ContextMenu.Opened += creamenucalendario;
            ContextMenu.ContextMenuClosing += ContextMenu_ContextMenuClosing;
            MouseMove += CalendarioPlanning_MouseMove;
            // DateTime.MinValue means no start date has been set yet, so the grid stays empty
            // until DataInizio is assigned.
            if (model.DataInizio != DateTime.MinValue)
                DataInizio = model.DataInizio;

            model.ScrolllateraleChanged += model_ScrolllateraleChanged;
            model.StartRefreshEvent += startRefresh;
            model.EndRefreshEvent += endRefresh;

        }

        /// <summary>
        /// Removes the first block in the panel whose reservation has the given Id; if none
        /// matches, nothing changes.
        /// </summary>
        private void Model_CancellaPrenotazioneEvent(int idprenotazione)
        {
            OggettoPlanning op = null;
            foreach (object o in stkVisualizzazione.Children)
            {
                if (o is OggettoPlanning)
                {
                    OggettoPlanning og = o as OggettoPlanning;
                    if (og.prenotazione.Id == idprenotazione)
                    {
                        op = og;
                        break;
                    }
                }
            }

            //Elimino la prenotazione dal planning
            if (op != null)
            {
                stkVisualizzazione.Children.Remove(op);
                op = null;
            }

        }

        /// <summary>
        /// Paired with endRefresh: the offset saved here is scrolled back to after the model has
        /// refreshed the view.
        /// </summary>
        private void startRefresh()
        {
            deltaoffset = scrollCalendario.VerticalOffset;
        }

        private void endRefresh()
        {
            scrollCalendario.ScrollToVerticalOffset(deltaoffset);
        }

        /// <summary>
        /// Re-enables model refreshes that creamenucalendario disabled when the menu opened.
        /// </summary>
        private void ContextMenu_ContextMenuClosing(object sender, ContextMenuEventArgs e)
        {
            model.CanRefresh = true;
        }

        /// <summary>
        /// Moves the crosshair with the mouse while model.swAbilitaMirino is set; when the flag is
        /// off and lines exist, they are removed.
        /// </summary>
        private void CalendarioPlanning_MouseMove(object sender, MouseEventArgs e)
        {
            if (!model.swAbilitaMirino)
            {
                if (mirinoH != null || mirinoV != null)
                    disabilitamirino();
                return;
            }

            //estraggo posizinoe mouse
            Point mousepos = Mouse.GetPosition(this);
            if (mirinoH == null || mirinoV == null)
            {
                mirinoH = new Line();
                mirinoV = new Line();
                mirinoH.StrokeThickness = 1;
                mirinoV.StrokeThickness = 1;
                mirinoH.Stroke = Brushes.Red;
                mirinoV.Stroke = Brushes.Red;
                stkVisualizzazione.Children.Add(mirinoH);
                stkVisualizzazione.Children.Add(mirinoV);
            }

            // Mouse coordinates are relative to this control, so the scroll offsets are added to
            // place the lines in the scrolled content of stkVisualizzazione; the horizontal line
            // is shifted up by 43 pixels.
            mirinoH.X1 = 0;
            mirinoH.X2 = DesiredSize.Width + scrollCalendario.HorizontalOffset;
            mirinoH.Y1 = mirinoH.Y2 = mousepos.Y- 43 + scrollCalendario.VerticalOffset;

            mirinoV.Y1 = 0;
            mirinoV.Y2 = DesiredSize.Height + scrollCalendario.VerticalOffset;
            mirinoV.X1 = mirinoV.X2 = mousepos.X + scrollCalendario.HorizontalOffset;
        }

        private void model_DataInizioChanged(object sender, EventArgs e)
        {
            DataInizio = model.DataInizio;
        }

        /// <summary>
        /// Follows vertical scrolling relayed by the model. When the sender is a
        /// CalendarioPlanning, the scroll started in a calendar and is not applied again, which
        /// keeps the two handlers from feeding each other.
        /// </summary>
        private void model_ScrolllateraleChanged(object sender, ScrollChangedEventArgs e)
        {
            if ((sender as CalendarioPlanning) == null)
                scrollCalendario.ScrollToVerticalOffset(e.VerticalOffset);
            // At the bottom of the scrollable height the horizontal bar is hidden; anywhere above
            // it is shown.
            if (e.VerticalOffset>= scrollCalendario.ScrollableHeight)
                scrollCalendario.HorizontalScrollBarVisibility = ScrollBarVisibility.Hidden;
            else
                scrollCalendario.HorizontalScrollBarVisibility = ScrollBarVisibility.Visible;
        }

        /// <summary>
        /// Undoes the drag named by model.operazioneincorso; only the two move kinds and
        /// CambioPermanenza have an undo here, and any other value does nothing.
        /// </summary>
        private void model_AnnullaOperazioneEvent(object sender)
        {
            switch (model.operazioneincorso)
            {
                case Operazione.Spostamento:
                case Operazione.SpostaDal:
                    annullaspostamento();
                    break;
                case Operazione.CambioPermanenza:
                    annullacambiapermanenza();
                    break;

            }
        }

        /// <summary>
        /// Runs when the calendar menu opens: blocks refreshes, removes the crosshair, turns the
        /// mouse position into a room row and day column and rebuilds the menu for that cell.
        /// </summary>
        private void creamenucalendario(object sender, RoutedEventArgs e)
        {
            model.CanRefresh = false;
            disabilitamirino();
            TraduciPosizioneMouse(Mouse.GetPosition(this), out double riga, out double colonna);
            ContextMenu.Items.Clear();
            // The first item is a plain caption; for row 2 and column 3 it shows the code of the
            // third room and the date DataInizio plus 3 days.
            ContextMenu.Items.Add("Camera " + model.ListaCamere[(int)riga].Codice + " " + model.DataInizio.AddDays(colonna).ToString("dd/MM/yyyy"));
            ContextMenu.Items.Add(new Separator());
            // getArgomento is called for each item, so each menu item gets its own argument object
            // whose TipoOperazione getMenuItem sets.
            ContextMenu.Items.Add(getMenuItem(TipiMenuItem.NuovaPrenotazione, getArgomento(riga, colonna)));
            ContextMenu.Items.Add(getMenuItem(TipiMenuItem.Chiusura, getArgomento(riga, colonna)));
            ContextMenu.Items.Add(getMenuItem(TipiMenuItem.PrenotazioneRapida, getArgomento(riga, colonna)));
        }

        private void disabilitamirino()
        {
            stkVisualizzazione.Children.Remove(mirinoH);
            stkVisualizzazione.Children.Remove(mirinoV);
            mirinoH = mirinoV = null;
        }

        /// <summary>
        /// Builds the cell data for a menu command: the row is truncated to an index into
        /// model.ListaCamere and the date is DataInizio plus the column in days.
        /// </summary>
        public DatiCalendarioEventArgs getArgomento(double riga, double colonna)
        {
            return new DatiCalendarioEventArgs()
            {
                IdRisorsa = model.ListaCamere[(int)riga].Id,
                CodiceRisorsa = model.ListaCamere[(int)riga].Codice,
                Data = model.DataInizio.AddDays(colonna)
            };
        }

        private void model_AggiornatoPlannig(object sender, EventArgs e)
        {
        }

        private void CalendarioPlanning_ScrolllateraleChanged(object sender, EventArgs e)
        {
        }

        /// <summary>
        /// A horizontal scroll of the header row moves the calendar by the same offset;
        /// vertical-only changes are ignored here.
        /// </summary>
        private void scrollIntestazione_ScrollChanged(object sender, ScrollChangedEventArgs e)
        {
            if (e.HorizontalChange != 0)
                scrollCalendario.ScrollToHorizontalOffset(scrollIntestazione.HorizontalOffset);
        }

        /// <summary>
        /// Horizontal scrolling of the calendar is copied to the header row, and the vertical bar
        /// is hidden within one scroll bar width of the right end.
        /// </summary>
        private void scrollCalendario_ScrollChanged(object sender, ScrollChangedEventArgs e)
        {
            if (e.HorizontalChange != 0)
            {
                if (scrollCalendario.HorizontalOffset >= scrollCalendario.ScrollableWidth- SystemParameters.VerticalScrollBarWidth)
                    scrollCalendario.VerticalScrollBarVisibility = ScrollBarVisibility.Hidden;
                else
                    scrollCalendario.VerticalScrollBarVisibility = ScrollBarVisibility.Visible;

                scrollIntestazione.ScrollToHorizontalOffset(scrollCalendario.HorizontalOffset);
            }
            else
                model.ScrolllateraleChangedEvent(this, e);
        }

        /// <summary>
        /// Recomputes font and sizes before redrawing, since the rebuild reads the new column width
        /// and row height.
        /// </summary>
        private void model_CoefficienteZoomChanged(object sender, EventArgs e)
        {
            impostacoefficienti();
            ridisegnaPlanning();
        }

        public void ImpostaCoefficienti()
        {
            impostacoefficienti();
        }

        /// <summary>
        /// The font has to be adjusted first, because both row height and column width are measured
        /// by rendering text at model.dimensionefont. Row height is stored on the model for blocks
        /// and headers; column width stays local.
        /// </summary>
        private void impostacoefficienti()
        {
            calcoladimensionefont();
            model.AltezzaPerCoefficiente = calcolaaltezzapercoefficiente();
            larghezzapercoefficiente = calcolalarghezzapercoefficiente();
        }

        /// <summary>
        /// Rebuilds the view from the model: headers and grid are cleared, old blocks are detached
        /// before Children.Clear, then background, reservations and headers are drawn again.
        /// Reservations come after the background so they sit on top.
        /// </summary>
        private void ridisegnaPlanning()
        {
            System.Diagnostics.Stopwatch sw = new System.Diagnostics.Stopwatch();
            sw.Start();
            stkGiorno.Children.Clear();
            stkMese.Children.Clear();
            stkVisualizzazioneDispose();
            stkVisualizzazione.Children.Clear();
            CaricaCalendarioCamere();
            CaricaPrenotazioni();
            larghezzapercoefficiente = calcolalarghezzapercoefficiente();
            double larghezzatotale;
            int giornimesecorrente = 0;
            // Event data for the period is fetched once and passed to every day header call below.
            var datieventi = model.GetDatiEventi(model.DataInizio);

            //Creo solo la parte relativa ai giori necessari di quel mese in corso
            giornimesecorrente = DateTime.DaysInMonth(model.DataInizio.Year, model.DataInizio.Month) - model.DataInizio.Day + 1;
            // A planning shorter than the rest of the month ends inside the first month, and the
            // loop below does not run.
            if (giornimesecorrente > model.GiorniPlanning)
                giornimesecorrente = model.GiorniPlanning;
            larghezzatotale = giornimesecorrente * larghezzapercoefficiente;
            aggiungidescrizionigiorni(giornimesecorrente, model.DataInizio, datieventi);
            stkMese.Children.Add(crealabel(model.DataInizio.Year, model.DataInizio.Month, larghezzatotale));
            //Aggiungo i giorni mancanti
            int daggiungere = model.GiorniPlanning - giornimesecorrente;
            int meseritorno = model.DataInizio.Month;
            int anno = model.DataInizio.Year;
            while (daggiungere > 0)
            {
                meseritorno++;
                // Going past December moves to January of the next year.
                if (meseritorno > 12)
                {
                    meseritorno = 1;
                    anno++;
                }

                int giorniaggiuntivi = DateTime.DaysInMonth(anno, meseritorno);
                // A month longer than the days still needed is the last one and is cut short:
                // April has 30 days, so only 18 headers are added and the loop ends.
                if (giorniaggiuntivi > daggiungere)
                {
                    larghezzatotale = daggiungere * larghezzapercoefficiente;
                    aggiungidescrizionigiorni(daggiungere, new DateTime(anno, meseritorno, 1), datieventi);
                    daggiungere = 0;
                }
                else
                {
                    // A whole month fits, so all its days are added and the loop goes on with what
                    // is left.
                    larghezzatotale = giorniaggiuntivi * larghezzapercoefficiente;
                    daggiungere = daggiungere - giorniaggiuntivi;
                    aggiungidescrizionigiorni(giorniaggiuntivi, new DateTime(anno, meseritorno, 1), datieventi);
                }
                
                
                // The month row is sized only inside this loop, so it keeps bridator earlier height
                // when the planning ends within the first month.
                stkMese.Height = model.AltezzaPerCoefficiente;
                stkMese.Children.Add(crealabel(anno, meseritorno, larghezzatotale));
            }

        }

        /// <summary>
        /// Draws a block for each reservation whose room is in model.ListaCamere; reservations for
        /// other rooms are skipped.
        /// </summary>
        private void CaricaPrenotazioni()
        {
            System.Diagnostics.Stopwatch sw = new System.Diagnostics.Stopwatch();
            sw.Start();
            foreach (Prenotazione prenotazione in model.ListaPrenotazioni)
            {
                //estrao prima la camera per sapere la posizione
                Camera cam = model.ListaCamere.FirstOrDefault(x => x.Id == prenotazione.IdRisorsa);
                if (cam != null)
                {
                    disegnaprenotazione(prenotazione);
                }
            }
        }

        /// <summary>
        /// Creates the block for one reservation, places it in its room row and start column, hooks
        /// its commands to the handlers below and adds it to the panel.
        /// </summary>
        private void disegnaprenotazione(Prenotazione prenotazione)
        {
            // A reservation without bridator own colour takes the hotel's default booking colour before
            // the block is built. The colour is written back onto the Prenotazione itself.
            if (prenotazione.Colore == null)
                prenotazione.Colore = model.obvitix.ColoreBookingPrenotata;
            // The block is sized from the current row height, column width and font, so it has to
            // be built after impostacoefficienti has run.
            OggettoPlanning op = new OggettoPlanning(prenotazione, model.AltezzaPerCoefficiente, larghezzapercoefficiente,
                model.TipoVisualizzazionePlanning, model.dimensionefont.Value, model.DataLavoro, model.obvitix.swVisualizzazionePrenotatiPlanning??false);
            Camera cam = model.ListaCamere.FirstOrDefault(x => x.Id == prenotazione.IdRisorsa);
            if (cam == null)
                return;
            // Rows follow the order of model.ListaCamere; posx holds the top offset (row) and posy
            // the left offset (day).
            int cameraindex = model.ListaCamere.IndexOf(cam);
            double posx = cameraindex * model.AltezzaPerCoefficiente;
            // Example: column width 30 and a commitment starting 2 days after DataInizio give (2 +
            // 1) * 30 - 15 = 75, the middle of the third column.
            double posy = (prenotazione.DataInizioImpegno.Subtract(model.DataInizio).Days + 1) * larghezzapercoefficiente - (larghezzapercoefficiente / 2);
            // In display type 1 the block starts on the column's left edge instead of bridator middle.
            // In the example above, 75-15 = 60.
            if (model.TipoVisualizzazionePlanning == 1)
                posy = posy - (larghezzapercoefficiente / 2);
            op.Margin = new System.Windows.Thickness(posy, posx, 0, 0);
            // stkVisualizzazioneDispose detaches these handlers before each redraw clears the
            // panel.
            op.SpostaTuttaPrentoazioneEvent += op_SpostaTuttaPrenotazione;
            op.SpostaPrentoazioneDalEvent += op_SpostaPrentoazioneDal;
            op.AnnullaSpostamentoEvent += op_AnnullatoSpostamento;
            op.PrenotazioneEvent += op_PrenotazioneEvent;
            op.AddebitiPrenontazioneEvent += op_AddebitiPrenontazioneEvent;
            op.ContoEvent += op_ContoEvent;
            op.PreContoEvent += op_PreContoEvent;
            op.CambiaPermanenzaEvent += op_CambiaPermanenzaEvent;
            op.CancellaPrenotazioneEvent += op_CancellaPrenotazioneEvent;
            op.CambiaColoreEvent += op_CambiaColoreEvent;
            op.CambioCameraEvent += op_CambioCameraEvent;
            op.RiaperturaEvent += op_RiaperturaEvent;
            op.CambioCameraDalEvent += op_CambioCameraDalEvent;
            op.AccorpaPrenotazioneEvent += op_AccorpaPrenotazioneEvent;
            op.TimerEvent += op_EventoTimer;
            op.IsLockedEvent += Op_IsLockedEvent;
            op.InversioneCameraEvent += Op_InversioneCameraEvent;
            op.StoricoEvent += Op_StoricoEvent;
            op.SpostaRigaEvent += Op_SpostaRigaEvent;
            stkVisualizzazione.Children.Add(op);
        }

        /// <summary>
        /// Opens the history page for the reservation through MainWindow.NuovaPagina, passing its
        /// Id as the only argument.
        /// </summary>
        private void Op_StoricoEvent(int idprenotazione)
        {
            var result = MainWindow.NuovaPagina("Prenotazioni", "StoricoEsterno", new object[] { idprenotazione }, false);
        }

        /// <summary>
        /// Blocks ask the model whether a reservation row is locked; the answer is returned
        /// unchanged.
        /// </summary>
        private bool Op_IsLockedEvent(int idprenotazionerisorsa)
        {
            return model.IsLocked(idprenotazionerisorsa);
        }

        /// <summary>
        /// Swaps the rooms of two reservations: the second one is looked up by room code and date.
        /// Nothing is swapped when no reservation is found there or it is already in the same room.
        /// </summary>
        private void Op_InversioneCameraEvent(DateTime? data, Prenotazione prenotazione, string camera)
        {
            model.CanRefresh = false;
            //Controllo se alla data passata c'è veramente una prenotazione e se è la prenotazione sia diversa
            Prenotazione pren1 = prenotazione;
            Prenotazione pren2 = model.GetPrenotazione(camera, data);
            if (pren2==null || pren2.IdRisorsa == pren1.IdRisorsa)
            {
                MessageBox.Show("Nessuna prenotazione da invertire!", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            }
            else
            {
                // Only after the model has swapped both are their old blocks removed and new ones
                // drawn from the changed reservations.
                if (model.InvertiCamera(pren1, pren2))
                {
                    //cancello tutti gli oggetti e li disegno
                    stkVisualizzazione.Children.Remove(GetOggetto(pren1.Id));
                    stkVisualizzazione.Children.Remove(GetOggetto(pren2.Id));
                    disegnaprenotazione(pren1);
                    disegnaprenotazione(pren2);
                    model.CanRefresh = true;
                }
            }
        }

        /// <summary>
        /// Blocks drive refresh with a timer: model refreshes are allowed only while they report it
        /// enabled.
        /// </summary>
        private void op_EventoTimer(bool swabilitato)
        {
           model.CanRefresh = swabilitato;
        }

        /// <summary>
        /// Moves the reservation to another room from its start date, keeping its length in days;
        /// the room code is turned into an Id by the model and nothing happens when it returns
        /// null.
        /// </summary>
        private void op_CambioCameraDalEvent(object sender, PrenotazioneEventArgs args, string risorsa)
        {
            Prenotazione pren1 = args.Prenotazione;
            int durata = pren1.DataFine.Subtract(pren1.DataInizio).Days;
            DateTime datainizio = pren1.DataInizio;

            int? nuovarisorsa = model.GetIdRisorsa(pren1, risorsa);
            if (nuovarisorsa == null)
                return;

            var pren2 = new Prenotazione();
            // A new empty Prenotazione is handed to the model with the move; only the source block
            // is removed here.
            if (model.SpostaPrenotazioneDal(pren1.Id, pren1.IdRisorsa, nuovarisorsa.Value, datainizio, datainizio.AddDays(durata), pren2))
            {
                stkVisualizzazione.Children.Remove(GetOggetto(pren1.Id));
                prenotazioneoriginale = null;
                model.CanRefresh = true;
            }


        }

        /// <summary>
        /// Opens the page for merging reservations, passing the reservation Id.
        /// </summary>
        private void op_AccorpaPrenotazioneEvent(object sender, int idprenotazione)
        {
            var result = MainWindow.NuovaPagina("Prenotazioni", "AccorpaEsterno", new object[] { idprenotazione }, false);
        }

        private void op_RiaperturaEvent(object sender, int idrisorsa, DateTime datariapertura)
        {
            model.Riapertura(idrisorsa, datariapertura);
        }

        /// <summary>
        /// Changes the room of a reservation; the model can change the Id of the passed object, so
        /// the old Id is kept to find the block that has to be removed.
        /// </summary>
        private void op_CambioCameraEvent(object sender, Prenotazione prenotazione, string camera)
        {
            model.CanRefresh = false;
            int idprenotazioneorigine = prenotazione.Id;
            if (model.CambioCamera(prenotazione, camera))
            {
                stkVisualizzazione.Children.Remove(GetOggetto(idprenotazioneorigine));
                // When the Id changed, the reservation is loaded again and any block already shown
                // for the new Id is removed, so the redraw below adds just one.
                if (idprenotazioneorigine != prenotazione.Id)
                {
                    prenotazione = model.CaricaPrenotazione(prenotazione.Id);
                    stkVisualizzazione.Children.Remove(GetOggetto(prenotazione.Id));
                }
                //cancello tutti gli oggetti e li disegno
                disegnaprenotazione(prenotazione);
                model.CanRefresh = true;
            }
        }

        private void op_CambiaColoreEvent(object sender, int idprenotazione, string colore)
        {
            model.CambiaColore(idprenotazione, colore);
        }

        /// <summary>
        /// The block that raised the event is removed only after the model confirms the deletion.
        /// </summary>
        private void op_CancellaPrenotazioneEvent(object sender, int idprenotazione)
        {
            model.CanRefresh = false;
            if (model.CancellaPrenotazione(idprenotazione))
                CancellaPrenotazione(sender as OggettoPlanning);
        }

        public ObservableCollection<Camera> GetListaCamere()
        {
            return model.ListaCamere;
        }

        /// <summary>
        /// Starts a change of stay: a copy is laid over the source block with the same margin and
        /// background, and dragging stretches it horizontally from its left edge.
        /// </summary>
        private void op_CambiaPermanenzaEvent(object sender, PrenotazioneEventArgs e)
        {
            model.CanRefresh = false;
            model.operazioneincorso = Operazione.CambioPermanenza;

            OggettoPlanning op = new OggettoPlanning(e.Prenotazione, model.AltezzaPerCoefficiente, larghezzapercoefficiente,
                model.TipoVisualizzazionePlanning, model.dimensionefont.Value,model.DataLavoro, model.obvitix.swVisualizzazionePrenotatiPlanning??false);
            stkVisualizzazione.Children.Add(op);
            op.Margin = e.Oggetto.Margin;
            op.Background = e.Oggetto.Background;
            System.Windows.Media.Effects.DropShadowEffect dropShadowEffect = new System.Windows.Media.Effects.DropShadowEffect();
            dropShadowEffect.Color = Colors.Black;
            op.Effect = dropShadowEffect;
            op.ContextMenu = op.MenuPermanenza();

            prenotazioneinmovimento = op;
            prenotazioneoriginale = sender as OggettoPlanning;

            // The scale centre has X 0, so the left edge stays fixed and only the right edge
            // follows the mouse.
            scaletrasf = new ScaleTransform(1.0, 1.0, 0, op.Width / 2);
            prenotazioneinmovimento.RenderTransform = scaletrasf;
            scaletrasf.ScaleY = 1.0;
            int posizionex = 0;
            // The mouse is placed on the current end date. Example with column width 30 and
            // DataFine 5 days after DataInizio: display type 0 gives (5 + 0.5) * 30 = 165, display
            // type 1 gives 5 * 30 - 5 = 145.
            if (model.TipoVisualizzazionePlanning==0)
                posizionex = (int)((e.Oggetto.prenotazione.DataFine.Subtract(model.DataInizio).Days + 0.5) * calcolalarghezzapercoefficiente());
            else
                posizionex = (int)(e.Oggetto.prenotazione.DataFine.Subtract(model.DataInizio).Days * calcolalarghezzapercoefficiente())-5;
            var posizione = CalcolaPosizione(e.Oggetto);
            posizione.X = posizionex;
            // deltax converts from this control's coordinates to the coordinate space of
            // PlanningVVM.GetMousePosition, so the pointer is moved to the computed point and
            // mouseposx becomes the stretch reference.
            double deltax = PlanningVVM.GetMousePosition().X - Mouse.GetPosition(this).X;
            model.SetMousePosition(deltax + posizione.X, posizione.Y);
            mouseposx = deltax + posizione.X;
            Mouse.OverrideCursor = Cursors.SizeWE;
            // The stretch follows the mouse until the copy is clicked (confirm) or its cancel
            // command runs.
            MouseMove += CalendarioPlanning_PermanenzaMouse;
            op.MouseLeftButtonDown += confermacambiopermanenza;
            op.AnnullaCambioPermanenzaEvent += op_AnnullaCambioPermanenzaEvent;
        }

        private void op_AnnullaCambioPermanenzaEvent(object sender, PrenotazioneEventArgs args)
        {
            annullacambiapermanenza();
        }

        /// <summary>
        /// Removes the stretched copy and restores the arrow cursor; the source block stays where
        /// it was.
        /// </summary>
        private void annullacambiapermanenza()
        {
            stkVisualizzazione.Children.Remove(prenotazioneinmovimento);
            prenotazioneinmovimento = null;
            Mouse.OverrideCursor = Cursors.Arrow;
        }

        /// <summary>
        /// Confirms a change of stay: the clicked column becomes the new end date, e.g. column 6
        /// gives DataInizio plus 6 days, which the model stores.
        /// </summary>
        private void confermacambiopermanenza(object sender, MouseButtonEventArgs e)
        {
            Mouse.OverrideCursor = Cursors.Arrow;
            //Elimino tutte le prenotazioni delle vecchie date nelel camere
            TraduciPosizioneMouse(Mouse.GetPosition(this), out double riga, out double colonna);
            //riga ora indica la riga di partenza di uscita

            DateTime datafine = model.DataInizio.AddDays(colonna);
            Prenotazione pren = prenotazioneinmovimento.GetPrenotazione();
            model.AggiornaPermanenza(pren.Id, datafine);
        
            OggettoPlanning op = sender as OggettoPlanning;

            // GetOggetto returns the first match in child order; the source block was added before
            // the copy, so this removes the source block and the next line removes the copy.
            stkVisualizzazione.Children.Remove(GetOggetto(prenotazioneinmovimento.prenotazione.Id));
            stkVisualizzazione.Children.Remove(prenotazioneinmovimento);
            prenotazioneinmovimento = null;
        }

        private void Op_SpostaRigaEvent(object sender, int idrisorsa, DateTime datainizio, DateTime datafine, string cameradestinazione)
        {
            model.SpostaRiga(idrisorsa, datainizio, datafine, cameradestinazione);
        }

        /// <summary>
        /// Finds the block of a reservation by scanning the panel children in order.
        /// </summary>
        private System.Windows.UIElement GetOggetto(int idprenotazione)
        {
            OggettoPlanning op = null;
            foreach (UIElement uie in stkVisualizzazione.Children)
            {
                op = uie as OggettoPlanning;
                if (op != null)
                {
                    if (op.prenotazione.Id == idprenotazione)
                        break;
                }
            }
            return op;
        }

        /// <summary>
        /// Pre-bill for the reservation, passing its progressive number, the chosen date and its
        /// room code.
        /// </summary>
        private void op_PreContoEvent(object sender, PrenotazioneEventArgs args)
        {
            model.PreConto(args.Prenotazione.Progressivo, args.Data, args.Prenotazione.CodiceRisorsa);
        }

        /// <summary>
        /// Final bill for the reservation, by progressive number and room code.
        /// </summary>
        private void op_ContoEvent(object sender, PrenotazioneEventArgs args)
        {
            model.EffettuaConto(args.Prenotazione.Progressivo, args.Prenotazione.CodiceRisorsa);
        }

        /// <summary>
        /// Opens the charges of the reservation's room code.
        /// </summary>
        private void op_AddebitiPrenontazioneEvent(object sender, PrenotazioneEventArgs args)
        {
            model.VaiAddebitiPrenotazione(args.Prenotazione.CodiceRisorsa);
        }

        /// <summary>
        /// Opens the reservation for its progressive number, room Id and the chosen date.
        /// </summary>
        private void op_PrenotazioneEvent(object sender, PrenotazioneEventArgs args)
        {
            model.VaiAPrenotazione(args.Prenotazione.Progressivo, args.Prenotazione.IdRisorsa, args.Data);
        }

        /// <summary>
        /// Starts moving a reservation from a date: a shadowed copy is placed near the mouse, its
        /// menu switches to the in-motion menu, and the pointer is moved onto it.
        /// </summary>
        private void op_SpostaPrentoazioneDal(object sender, PrenotazioneEventArgs e)
        {
            giornospostamento = (sender as OggettoPlanning).Giornospostamentoprenotazione;
            model.operazioneincorso = Operazione.SpostaDal;
            model.CanRefresh = false;
            OggettoPlanning op = new OggettoPlanning(e.Prenotazione,
                model.AltezzaPerCoefficiente, larghezzapercoefficiente, model.TipoVisualizzazionePlanning, model.dimensionefont.Value,
                model.DataLavoro,model.obvitix.swVisualizzazionePrenotatiPlanning ?? false);
            stkVisualizzazione.Children.Add(op);
            // The copy raises the same move and cancel events as the source, so its own menu can
            // restart or undo the operation.
            op.SpostaPrentoazioneDalEvent += op_SpostaPrentoazioneDal;
            op.AnnullaSpostamentoEvent += op_AnnullatoSpostamento;
            var posizione = CalcolaPosizione(op);
            op.Margin = new Thickness((int)posizione.X, (int)posizione.Y, 0, 0);
            System.Windows.Media.Effects.DropShadowEffect dropShadowEffect = new System.Windows.Media.Effects.DropShadowEffect();
            dropShadowEffect.Color = Colors.Black;
            op.Effect = dropShadowEffect;
            op.ContextMenu = op.MenuInMovimento();

            prenotazioneinmovimento = op;
            prenotazioneoriginale = sender as OggettoPlanning;

            // From now on the copy tracks the mouse vertically, and a left click on it runs
            // PrenotazioneSpostataDal.
            MouseMove += CalendarioPlanning_SpostaMouse;
            op.MouseLeftButtonDown += PrenotazioneSpostataDal;
            mouseposx = posizione.X;
            double deltax = PlanningVVM.GetMousePosition().X - Mouse.GetPosition(this).X;
            model.SetMousePosition(deltax + posizione.X, posizione.Y);

        }

        private void op_AnnullatoSpostamento(object sender, PrenotazioneEventArgs e)
        {
            annullaspostamento();
        }

        /// <summary>
        /// Undoes a move: the tracking handler is detached, the source block is reset and the copy
        /// removed. With no source block recorded it does nothing.
        /// </summary>
        private void annullaspostamento()
        {
            if (prenotazioneoriginale == null)
                return;
            
            // The source block is reset before the copy is removed, so the original block shows
            // bridator normal appearance again.
            prenotazioneoriginale.Resetta();
            MouseMove -= CalendarioPlanning_SpostaMouse;
            stkVisualizzazione.Children.Remove(prenotazioneinmovimento);
            prenotazioneinmovimento = null;

        }

        /// <summary>
        /// Starts moving a whole reservation to another room; the copy keeps its X and only changes
        /// row as the mouse moves.
        /// </summary>
        private void op_SpostaTuttaPrenotazione(object sender, PrenotazioneEventArgs e)
        {
            //Stacco la prenotazione e la porto in primo piano
            //Quando sposto una prenotazione volendo si puoò vedere anche la scritta con evidenza rossa nel caso
            //del tutto occupato e una camera in vendita
            model.operazioneincorso = Operazione.SpostaTutta;
            model.CanRefresh = false;
            OggettoPlanning op = new OggettoPlanning(e.Prenotazione, 
                model.AltezzaPerCoefficiente, larghezzapercoefficiente, model.TipoVisualizzazionePlanning, model.dimensionefont.Value,
                model.DataLavoro, model.obvitix.swVisualizzazionePrenotatiPlanning ?? false);
            stkVisualizzazione.Children.Add(op);
            op.SpostaTuttaPrentoazioneEvent += op_SpostaTuttaPrenotazione;
            op.AnnullaSpostamentoEvent += op_AnnullatoSpostamento;
            var posizione = CalcolaPosizione(op);
            mouseposx = posizione.X;
            op.Margin = new Thickness((int)posizione.X, (int)posizione.Y, 0, 0);
            System.Windows.Media.Effects.DropShadowEffect dropShadowEffect = new System.Windows.Media.Effects.DropShadowEffect();
            dropShadowEffect.Color = Colors.Black;
            op.Effect = dropShadowEffect;
            op.ContextMenu = op.MenuInMovimento();
            prenotazioneinmovimento = op;
            prenotazioneoriginale = sender as OggettoPlanning;

            MouseMove += CalendarioPlanning_SpostaMouse;
            op.MouseLeftButtonDown += PrenotazioneSpostata;
        }

        /// <summary>
        /// Confirms a whole move on a click on the copy, after checking the working date, the
        /// target row, the receptive structure and room availability; any check that fails runs the
        /// undo.
        /// </summary>
        private void PrenotazioneSpostata(object sender, MouseButtonEventArgs e)
        {
            //Controllo che la camera sia libera altrimenti non sposto la stanza
            //Vedo anche se è lo stesso tipo di camera, sennò non posso spostarla su tipologia differente
            if (!LibreriaHotelProvider.swDataLavorovalida(model.DataLavoro))
            {
                MessageBox.Show("Data lavoro non aggiornata, riavviare il programma");
                op_AnnullatoSpostamento(prenotazioneinmovimento, new PrenotazioneEventArgs()
                {
                    Prenotazione = prenotazioneinmovimento.GetPrenotazione(),
                    Oggetto = prenotazioneinmovimento
                });
                return;
            }
            MouseMove -= CalendarioPlanning_SpostaMouse;

            Prenotazione prenotazione = prenotazioneinmovimento.GetPrenotazione();
            // Target row: the header height is scaled with the font, so at font 12 it is 43 pixels
            // and at font 18 it is 64.5. With row height 21, mouse Y 150 and no scroll at font 12,
            // (150 - 43) / 21 = 5.09 gives row 5.
            var mousepos = Mouse.GetPosition(this);
            var mouseposinprenotazione = Mouse.GetPosition(prenotazioneinmovimento);
            double colonna = Math.Truncate(mousepos.X / model.larghezzacolonnaplanning.Value);
            int durata = prenotazione.DataFine.Subtract(prenotazione.DataInizio).Days;
            DateTime datainizio = model.DataInizio.AddDays(colonna - durata / 2);
            double delta = 43 * model.dimensionefont.Value / 12;
            double riga = Math.Truncate((mousepos.Y + scrollCalendario.VerticalOffset- delta) / model.AltezzaPerCoefficiente);

            int idcamera = model.ListaCamere[(int)riga].Id;
            //controllo se la struttura è la stessa
            if (model.ListaStrutture.Count()>1)
            {
                Prenotazione prevecchia = model.ListaPrenotazioni.FirstOrDefault(z => z.Id == prenotazione.Id);
                Camera cameranuova = model.ListaCamere.FirstOrDefault(z => z.Id == idcamera);
                if (prevecchia.IdStrutturaRicettiva != cameranuova.IdStrutturaRicettiva)
                {
                    MessageBox.Show("Attenzione impossibile spostare camere in strutture ricettive diverse.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    op_AnnullatoSpostamento(prenotazioneinmovimento, new PrenotazioneEventArgs()
                    {
                        Prenotazione = prenotazioneinmovimento.GetPrenotazione(),
                        Oggetto = prenotazioneinmovimento
                    });
                    return;

                }
            }

            // The room is checked over the commitment dates for this reservation; when it is free
            // the model moves the reservation to the new room.
            if (VarieHotel.ControlloRisorsa(prenotazione.Id, idcamera, prenotazione.DataInizioImpegno, prenotazione.DataFineImpegno))
            {
                model.SpostaPrenotazione(prenotazione.Id, idcamera);
            

                prenotazioneinmovimento.Effect = null;
            prenotazioneinmovimento.Resetta();
            //Rimetto l'oggetto spostato nel suo layer
            stkVisualizzazione.Children.Remove(prenotazioneoriginale);
            //Riporto in primo piano l'oggetto trascinato
            stkVisualizzazione.Children.Remove(prenotazioneinmovimento);
            //Sposto l'oggetto
            prenotazioneinmovimento.prenotazione.IdRisorsa = idcamera;
                model.DisegnaPrenotazione(prenotazioneinmovimento);
            prenotazioneoriginale = null;
            prenotazioneinmovimento = null;
        }
            else
            {
                MessageBox.Show("Camera occupata");
                op_AnnullatoSpostamento(prenotazioneinmovimento, new PrenotazioneEventArgs()
                {
                    Prenotazione = prenotazioneinmovimento.GetPrenotazione(),
                    Oggetto = prenotazioneinmovimento
                });
            }


        }

        public void CancellaPrenotazione(OggettoPlanning op)
        {
            stkVisualizzazione.Children.Remove(op);
        }

        /// <summary>
        /// Confirms a move from a date: the target row is read from the mouse with a fixed 43-pixel
        /// header, while the start date and length in days stay as they were.
        /// </summary>
        private void PrenotazioneSpostataDal(object sender, MouseButtonEventArgs e)
        {
            MouseMove -= CalendarioPlanning_SpostaMouse;
            Prenotazione prenotazione = prenotazioneinmovimento.GetPrenotazione();
            var mousepos = Mouse.GetPosition(this);
            var mouseposinprenotazione = Mouse.GetPosition(prenotazioneinmovimento);
            double riga = Math.Truncate((mousepos.Y + scrollCalendario.VerticalOffset - 43) / model.AltezzaPerCoefficiente);
            int durata = prenotazione.DataFine.Subtract(prenotazione.DataInizio).Days;
            DateTime datainizio = prenotazione.DataInizio;
            int idcamera = model.ListaCamere[(int)riga].Id;
            //controllo se la struttura è la stessa
            if (model.ListaStrutture.Count() > 1)
            {
                Prenotazione prevecchia = model.ListaPrenotazioni.FirstOrDefault(z => z.Id == prenotazione.Id);
                Camera cameranuova = model.ListaCamere.FirstOrDefault(z => z.Id == idcamera);
                if (prevecchia.IdStrutturaRicettiva != cameranuova.IdStrutturaRicettiva)
                    {
                    MessageBox.Show("Attenzione impossibile spostare camere in strutture ricettive diverse.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    op_AnnullatoSpostamento(prenotazioneinmovimento, new PrenotazioneEventArgs()
                        {
                            Prenotazione = prenotazioneinmovimento.GetPrenotazione(),
                            Oggetto = prenotazioneinmovimento
                        });
                    return;

                    }
            }
            //controllo che ci sia disponibilita a destinazione disponibilita nelle date in cui va la prenotazione
            if (!model.IsPrenotazioneConcorrente(prenotazione.Id, idcamera, datainizio, datainizio.AddDays(durata)))
            {
                var pren2 = new Prenotazione();
                model.SpostaPrenotazioneDal(prenotazione.Id, prenotazione.IdRisorsa, idcamera, datainizio, datainizio.AddDays(durata),pren2);
                prenotazioneinmovimento.Effect = null;
                prenotazioneinmovimento.Resetta();
                //Rimetto l'oggetto spostato nel suo layer
                stkVisualizzazione.Children.Remove(prenotazioneoriginale);
                //Riporto in primo piano l'oggetto trascinato
                stkVisualizzazione.Children.Remove(prenotazioneinmovimento);
                prenotazioneoriginale = null;
                prenotazioneinmovimento = null;
            }
            else
            {
                MessageBox.Show("Camera occupata");
                op_AnnullatoSpostamento(prenotazioneinmovimento, new PrenotazioneEventArgs()
                {
                    Prenotazione = prenotazioneinmovimento.GetPrenotazione(),
                    Oggetto = prenotazioneinmovimento
                });
            }

            // Refresh is enabled again after both the completed and the refused move; only the
            // structure mismatch returns before this line.
            model.CanRefresh = true;
        }

        /// <summary>
        /// Converts a point in this control to a day column and room row, adding scroll offsets and
        /// subtracting two row heights for the month and day header rows.
        /// </summary>
        private void TraduciPosizioneMouse(Point mousepos, out double riga, out double colonna)
        {

            // Example: column width 30, mouse X 100 and horizontal offset 200 give (100 + 200) /
            // 30 = 10.
            colonna = Math.Truncate((mousepos.X + scrollCalendario.HorizontalOffset) / calcolalarghezzapercoefficiente());
            double altezzacoefficiente = calcolaaltezzapercoefficiente();
            // Example: row height 21, mouse Y 100 and no scroll give (100 - 42) / 21 = 2.76,
            // truncated to row 2.
            riga = Math.Truncate((mousepos.Y + scrollCalendario.VerticalOffset - (altezzacoefficiente * 2)) / altezzacoefficiente);
        }

        /// <summary>
        /// Stretches the copy during a change of stay by the ratio of the new width to the original
        /// width.
        /// </summary>
        private void CalendarioPlanning_PermanenzaMouse(object sender, MouseEventArgs e)
        {
            if (prenotazioneinmovimento == null)
                return;
            double deltax = PlanningVVM.GetMousePosition().X - mouseposx;
            // Example: width 150 and the mouse 30 pixels right of the reference give 180 / 150 =
            // 1.2; a move 200 pixels left gives a negative ratio, which is clamped to 0.
            double fattoreadattamento = (prenotazioneinmovimento.Width + deltax) / prenotazioneinmovimento.Width;
            if (fattoreadattamento < 0)
                fattoreadattamento = 0;
            scaletrasf.ScaleX = fattoreadattamento;
        }

        private void CalendarioPlanning_SpostaMouse(object sender, MouseEventArgs e)
        {
            if (prenotazioneinmovimento == null)
                return;

            // The copy keeps the X stored when the drag started and only bridator vertical position
            // follows the mouse. The scroll offset is divided by half the zoom coefficient, so at
            // zoom 2 it is added in full and at zoom 4 it is halved.
            var posizione = CalcolaPosizione(prenotazioneinmovimento);
            prenotazioneinmovimento.Margin = new Thickness(mouseposx, (int)posizione.Y+(scrollCalendario.VerticalOffset/(model.CoefficienteZoom/2.0)), 0, 0);
        }

        /// <summary>
        /// Builds the background: a rectangle per day as high as all rooms, a line below each room,
        /// a tinted band for highlighted room types, and a thick separator at each month end.
        /// </summary>
        private void CaricaCalendarioCamere()
        {
            List<Rectangle> stukdariportare = new List<Rectangle>();
            for (int i = 0; i < model.GiorniPlanning; i++)
            {
    
                DateTime data = model.DataInizio;
                DateTime dataitem = data.AddDays(i);
                bool fineimese = false;
                // A day is a month end when it equals the month's day count. Bridator separator lies on
                // the right edge of that day's column.
                if (dataitem.Day == DateTime.DaysInMonth(dataitem.Year, dataitem.Month))
                    fineimese = true;

                var rc = new Rectangle();
                rc.Width = larghezzapercoefficiente;
                rc.Height = model.AltezzaPerCoefficiente * model.ListaCamere.Count;
                if (model.swEvidenziaFestiviPlanning == false) //non deve evidenziare le festività mette tutto a bianco
                    rc.Fill = Brushes.White;
                else
                {
                    // Saturday and Sunday get their own colours, and the working date overrides
                    // both; with highlighting off every column is white.
                    switch ((model.DataInizio.AddDays(i)).DayOfWeek)
                    {
                        case DayOfWeek.Saturday:
                            rc.Fill = Brushes.LightBlue;
                            break;
                        case DayOfWeek.Sunday:
                            rc.Fill = Brushes.LightSalmon;
                            break;
                        default:
                            rc.Fill = Brushes.White;
                            break;
                    }

                    if (model.DataInizio.AddDays(i) == model.DataLavoro)
                        rc.Fill = Brushes.LightGreen;
                }

                // Columns are placed side by side by left margin, i * column width from the left
                // edge.
                rc.Margin = new System.Windows.Thickness(i * larghezzapercoefficiente, 0, 0, 0);
                rc.Stroke = Brushes.LightGray;
                rc.StrokeThickness = 1;
                if (fineimese)
                {
                    Rectangle rc1 = new Rectangle();
                    rc1.Width = 1;
                    rc1.Height = rc.Height;
                    rc1.Margin = new System.Windows.Thickness(rc.Margin.Left + larghezzapercoefficiente, rc.Margin.Top, rc.Margin.Right, rc.Margin.Bottom);
                    rc1.Stroke = Brushes.Black;
                    rc1.StrokeThickness = 2;
                    rc1.HorizontalAlignment = HorizontalAlignment.Left;
                    // Separators are collected and added after all day rectangles, so the
                    // following day's rectangle does not cover them.
                    stukdariportare.Add(rc1);
                }

                rc.HorizontalAlignment = HorizontalAlignment.Left;
                stkVisualizzazione.Children.Add(rc);
            }
            //Aggiungo righe orizzontali
            int contacamere = 0;
            foreach (var camera in model.ListaCamere)
            {
                contacamere++;
                var linea = new Line();
                linea.X1 = 0;
                // contacamere counts from 1, so each line lies on the bottom edge of its room's
                // row.
                linea.Y1 = contacamere * model.AltezzaPerCoefficiente;
                linea.X2 = model.GiorniPlanning * larghezzapercoefficiente;
                linea.Y2 = contacamere * model.AltezzaPerCoefficiente;
                linea.Stroke = Brushes.Gray;
                stkVisualizzazione.Children.Add(linea);

                //Effettuo anche l'evidenziazione delle righe relative alla tipologia 
                if (camera.swEvidenziaPlanning == true && !string.IsNullOrEmpty(camera.ColoreTipologia))
                {
                    var rc1 = new Rectangle();
                    rc1.Width = model.GiorniPlanning * larghezzapercoefficiente;
                    rc1.Height = AltezzaCoefficiente;
                    rc1.Fill = (Brush)new BrushConverter().ConvertFromString(camera.ColoreTipologia);
                    rc1.Opacity = 0.5;
                                    rc1.Margin = new Thickness
                {
                    Left = 0,
                    Top = (contacamere-1) * model.AltezzaPerCoefficiente                    
                };
                    rc1.HorizontalAlignment = HorizontalAlignment.Left;
                    rc1.VerticalAlignment = VerticalAlignment.Top;
                    stkVisualizzazione.Children.Add(rc1);
                }

            }
            // The grid size is fixed here from the day count and room count, not from bridator
            // children.
            stkVisualizzazione.Height = model.AltezzaPerCoefficiente * model.ListaCamere.Count;
            stkVisualizzazione.Width = model.GiorniPlanning * larghezzapercoefficiente;
            // Added last so the month-end lines stay above the day rectangles and the row bands.
            foreach (var rc in stukdariportare)
            {
                stkVisualizzazione.Children.Add(rc);
            }
        }

        /// <summary>
        /// Shifts the font size by the change in zoom coefficient since the last call: from 2 to 4
        /// it grows by 2, from 4 to 3 it shrinks by 1.
        /// </summary>
        private void calcoladimensionefont()
        {

            int delta = (int)model.CoefficienteZoom - coeffzoom;
            coeffzoom= (int)model.CoefficienteZoom;
            model.dimensionefont = model.dimensionefont + delta;
            if (dimensionefontiniziale == null)
                dimensionefontiniziale = model.dimensionefont;
        }

        /// <summary>
        /// Column width is the rendered width of two digits at the current font plus the extra
        /// column width set on the model.
        /// </summary>
        private double calcolalarghezzapercoefficiente()
        {
            FormattedText formattedText = new FormattedText(
   "00",
   System.Globalization.CultureInfo.CurrentCulture,
   FlowDirection.LeftToRight,
   new Typeface(this.FontFamily.Source),
   model.dimensionefont.Value, Brushes.Black);

            return formattedText.Width+model.larghezzacolonnaplanning.Value;
        }

        /// <summary>
        /// Adds one header cell per day starting at datainizio, coloured like the grid columns;
        /// days with an event get red text and the event description as tooltip.
        /// </summary>
        private void aggiungidescrizionigiorni(int giornimancantiprimomese, DateTime datainizio, ObservableCollection<DatiEventi> datieventi)
        {
            for (int i = 0; i < giornimancantiprimomese; i++)
            {
                //Controllo che giorno è perchè poi devo solo evidenziarlo di un altro colore
                var giorno = datainizio.AddDays(i);
                double dim = model.dimensionefont.Value;
                IntestazioneGiornoPlanning igp = new IntestazioneGiornoPlanning(giorno, 
                    model.dimensionefont.Value,larghezzapercoefficiente, model.AltezzaPerCoefficiente,dimensionefontiniziale.Value);
                igp.Background = Brushes.White;
                if (giorno.DayOfWeek == DayOfWeek.Saturday)
                    igp.Background = Brushes.LightBlue;
                if (giorno.DayOfWeek == DayOfWeek.Sunday)
                    igp.Background = Brushes.LightSalmon;
                // The working date colour is set after the weekend colours, so it wins.
                if (giorno == model.DataLavoro)
                    igp.Background = Brushes.LightGreen;
                var datiev = datieventi.FirstOrDefault(x => x.Data == giorno);
                if (datiev != null)
                {
                    igp.Foreground = Brushes.Red;
                    igp.ToolTip = datiev.Descrizione;
                    // The header row tooltip is overwritten by each matching day, so it ends up
                    // with the description of the last event day added.
                    stkGiorno.ToolTip = datiev.Descrizione;
                }
                stkGiorno.Children.Add(igp);

            }

            stkGiorno.Height = model.AltezzaPerCoefficiente;
            // The header area is as tall as the month and day rows together.
            stkIntestazione.Height = stkMese.Height + stkGiorno.Height;
        }


        /// <summary>
        /// Row height is the rendered height of two digits at the current font plus 5 pixels.
        /// </summary>
        private double calcolaaltezzapercoefficiente()
        {
            FormattedText formattedText = new FormattedText(
                                         "00",
                                         System.Globalization.CultureInfo.CurrentCulture,
                                         FlowDirection.LeftToRight,
                                         new Typeface(this.FontFamily.Source),
                                         model.dimensionefont.Value, Brushes.Black);

            return formattedText.Height + 5;
        }

        /// <summary>
        /// Builds the month label as a bordered text block as wide as the day columns it covers,
        /// with the month name and year repeated in a tooltip.
        /// </summary>
        private Border crealabel(int anno, int mese, double width)
        {
            ToolTip tp = new ToolTip();

            TextBlock tb = new TextBlock();
            tb.Height = model.AltezzaPerCoefficiente;
            tb.FontSize = model.dimensionefont.Value;
            tb.Text = "  " + InfoGlobali.DescrizioneMese(mese) + " " + anno.ToString();
            tp.Content = tb.Text;
            tb.ToolTip = tp;
            tb.HorizontalAlignment = HorizontalAlignment.Center;
            tb.Background = Brushes.White;
            tb.Width = width;
            tb.Focusable = false;

            Border bd = new Border();
            bd.BorderThickness = new Thickness(1);
            bd.BorderBrush = Brushes.Gray;
            bd.Child = tb;
            bd.Height = model.AltezzaPerCoefficiente;
            bd.Width = tb.Width;

            return bd;
        }

        private void stkVisualizzazione_MouseEnter(object sender, MouseEventArgs e)
        {
            
        }

        /// <summary>
        /// Start point for a floating copy: X is the middle of the reservation's start column and Y
        /// lies three block heights above the mouse. Example: width 30, start 4 days after
        /// DataInizio, mouse Y 200, height 20 gives (135, 140).
        /// </summary>
        public Point CalcolaPosizione(OggettoPlanning oggetto)
        {
            Point mousepos = Mouse.GetPosition(this);
            int posizionex = (int)mousepos.X;
            int posizioney = (int)mousepos.Y;
            if (oggetto != null && oggetto.prenotazione!=null)
            {
                posizionex = (int)((oggetto.prenotazione.DataInizio.Subtract(model.DataInizio).Days + 0.5) * calcolalarghezzapercoefficiente());
                return new Point(posizionex, posizioney - (oggetto.Height * 3));
            }
            else
            {
                // Without a block or reservation the origin is returned.
                return new Point(0, 0);
            }
        }

        public void Refresh()
        {
            ridisegnaPlanning();
        }
        /// <summary>
        /// Creates a calendar menu item with its caption; arg has to be a DatiCalendarioEventArgs,
        /// which is tagged with the item type and stored in Tag for nuovaoperazione.
        /// </summary>
        private MenuItem getMenuItem(LibreriaHotel.Model.TipiMenuItem tipo, object arg)
        {
            DatiCalendarioEventArgs e = arg as DatiCalendarioEventArgs;
            MenuItem menu = new MenuItem();
            switch (tipo)
            {
                case TipiMenuItem.NuovaPrenotazione:
                    menu.Header = "Nuova Prenotazione";
                    break;
                case TipiMenuItem.PreConto:
                    menu.Header = "Preconto";
                    break;
                case TipiMenuItem.Conto:
                    menu.Header = "Conto";
                    break;
                case TipiMenuItem.Addebiti:
                    menu.Header = "Addebiti";
                    break;
                case TipiMenuItem.ApriPrennotazione:
                    menu.Header = "Prenotazione";
                    break;
                case TipiMenuItem.Ausilio:
                    menu.Header = "Ausilio";
                    break;
                case TipiMenuItem.DaRifare:
                    menu.Header = "Da Rifare";
                    break;
                case TipiMenuItem.Chiusura:
                    menu.Header = "Chiusura";
                    break;
                case TipiMenuItem.Rifatta:
                    menu.Header = "Rifatta";
                    break;
                case TipiMenuItem.Riapertura:
                    menu.Header = "Riapertura";
                    break;
                case TipiMenuItem.PrenotazioneRapida:
                    menu.Header = "Prenotazione Rapida";
                    break;
                default:
                    break;
            }
            e.TipoOperazione = tipo;
            menu.Tag = e;
            menu.Click += nuovaoperazione;
            return menu;
        }

        /// <summary>
        /// Runs the command of a clicked calendar item from the data in its Tag; only new
        /// reservation, closure and quick reservation do anything, other types are ignored.
        /// </summary>
        private void nuovaoperazione(object sender, RoutedEventArgs arg)
        {
            DatiCalendarioEventArgs e = (sender as MenuItem).Tag as DatiCalendarioEventArgs;
            switch (e.TipoOperazione)
            {
                case TipiMenuItem.NuovaPrenotazione:
                    model.NuovaPrenotazione(e.CodiceRisorsa, e.Data);
                    break;
                case TipiMenuItem.Chiusura:
                    model.ChiusuraCamera(e.IdRisorsa, e.Data);
                    break;
                case TipiMenuItem.PrenotazioneRapida:
                    model.PrenotazioneRapida(e.IdRisorsa, e.Data);
                    break;
                default:
                    break;
            }
        }

        /// <summary>
        /// Full grid size: days times column width by rooms times row height, the same values
        /// CaricaCalendarioCamere gives the panel.
        /// </summary>
        public System.Windows.Size GetSize()
        {
            return new Size(model.GiorniPlanning * larghezzapercoefficiente, model.AltezzaPerCoefficiente * model.ListaCamere.Count);
        }

        /// <summary>
        /// Returns the live child collection of the panel, so changes made through it show at once.
        /// </summary>
        public System.Windows.Controls.UIElementCollection GetOggetti()
        {
            return stkVisualizzazione.Children;
        }

        /// <summary>
        /// Merges reservations into the model list, keyed by IdDettaglio and IdRisorsa, skipping
        /// any already present, then rebuilds the grid; a null collection does nothing and does not
        /// redraw.
        /// </summary>
        public void ridisegnaPlanning(ObservableCollection<Prenotazione> prenotazioni)
        {
            if (prenotazioni == null)
                return;
            foreach (Prenotazione pren in prenotazioni)
            {
                if (model.ListaPrenotazioni.FirstOrDefault(x => x.IdDettaglio == pren.IdDettaglio && x.IdRisorsa == pren.IdRisorsa) == null)
                {
                    model.ListaPrenotazioni.Add(pren);
                }

            }
            
            ridisegnaPlanning();
        }

        /// <summary>
        /// Removes the first reservation with the same IdDettaglio and IdRisorsa from the model
        /// list and reports whether one was found; no block is removed and no redraw happens here.
        /// </summary>
        public bool rimuoviPrenotazione(Prenotazione prenotazione)
        {
            Prenotazione p = model.ListaPrenotazioni.FirstOrDefault(x => x.IdDettaglio == prenotazione.IdDettaglio && x.IdRisorsa == prenotazione.IdRisorsa);
            if (p != null)
            {
                model.ListaPrenotazioni.Remove(p);
                return true;
            }
            else
            {
                return false;
            }
        }

        /// <summary>
        /// True when the model list holds a reservation for the room and detail Id.
        /// </summary>
        public bool EsistePrenotazione(int idcamera, int iddettaglio)
        {
            var result = model.ListaPrenotazioni.FirstOrDefault(x => x.IdRisorsa == idcamera && x.IdDettaglio == iddettaglio);
            return result != null;
        }

        /// <summary>
        /// Lets the model request a single block without a full rebuild.
        /// </summary>
        private void model_DisegnaPrenotazioneEvent(object sender, Prenotazione prenotazione)
        {
            disegnaprenotazione(prenotazione);
        }

        /// <summary>
        /// Detaches this control's handlers from every block in the panel and disposes them;
        /// ridisegnaPlanning calls it before clearing the children, so the removed blocks no longer
        /// call into this control.
        /// </summary>
        public void stkVisualizzazioneDispose()
        {
            foreach (var c in stkVisualizzazione.Children)
            {
                
                switch (c)
                {
                    case Line n:
                        n.DataContext = null;
                        n = null;
                        break;
                    case Rectangle n:
                        n.DataContext = null;
                        n = null;
                        break;
                    case OggettoPlanning op:
                        op.SpostaTuttaPrentoazioneEvent -= op_SpostaTuttaPrenotazione;
                        op.SpostaPrentoazioneDalEvent -= op_SpostaPrentoazioneDal;
                        op.AnnullaSpostamentoEvent -= op_AnnullatoSpostamento;
                        op.PrenotazioneEvent -= op_PrenotazioneEvent;
                        op.AddebitiPrenontazioneEvent -= op_AddebitiPrenontazioneEvent;
                        op.ContoEvent -= op_ContoEvent;
                        op.PreContoEvent -= op_PreContoEvent;
                        op.CambiaPermanenzaEvent -= op_CambiaPermanenzaEvent;
                        op.CancellaPrenotazioneEvent -= op_CancellaPrenotazioneEvent;
                        op.CambiaColoreEvent -= op_CambiaColoreEvent;
                        op.CambioCameraEvent -= op_CambioCameraEvent;
                        op.RiaperturaEvent -= op_RiaperturaEvent;
                        op.CambioCameraDalEvent -= op_CambioCameraDalEvent;
                        op.TimerEvent -= op_EventoTimer;
                        op.IsLockedEvent -= Op_IsLockedEvent;
                        op.InversioneCameraEvent -= Op_InversioneCameraEvent;
                        op.StoricoEvent -= Op_StoricoEvent;
                        op.Dispose();
                        break;
                    default:
                        break;
                }
            }
        }

        /// <summary>
        /// Detaches the blocks first, then the handlers on the model, the scroll viewers and the
        /// context menu, and finally clears the model reference and the menu.
        /// </summary>
        public void Dispose()
        {
            stkVisualizzazioneDispose();
            model.AnnullaOperazioneEvent -= model_AnnullaOperazioneEvent;
            model.AggiornatoPlanning -= model_AggiornatoPlannig;
            model.CoefficienteZoomChanged -= model_CoefficienteZoomChanged;
            model.DisegnaPrenotazioneEvent -= model_DisegnaPrenotazioneEvent;
            model.ScrolllateraleChanged -= model_ScrolllateraleChanged;
            model.StartRefreshEvent -= startRefresh;
            model.EndRefreshEvent -= endRefresh;
            scrollCalendario.ScrollChanged -= scrollCalendario_ScrollChanged;
            scrollIntestazione.ScrollChanged -= scrollIntestazione_ScrollChanged;
            ContextMenu.Opened -= creamenucalendario;
            ContextMenu.ContextMenuClosing -= ContextMenu_ContextMenuClosing;
            model = null;
            ContextMenu = null;
            MouseMove -= CalendarioPlanning_MouseMove;
        }

        public delegate void NuovaOperazioneEventHandler(object sender, DatiCalendarioEventArgs args);
    }
}
