/*
 * Builds the room board for a WPF user control from a TableauVVM model, in one of two forms chosen
 * by swTastiGrandi. The first form places one CameraTableau per room on a scaled grid and rebuilds
 * a status bar of booking counts. The second is a large-button guest list of TastiGrandi rows
 * shown through VisualizzazioneOspiti. Model events for date and property changes rebuild the
 * whole view, while room-control events are forwarded to model methods. The shared fields
 * camereinorizzontale and camereinverticale are written by calcolacamere and then read while the
 * grid is laid out. The old room controls must be unhooked and disposed before the panel is
 * cleared.
 */
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using Tableau.ControlliTableau;
using Tableau.Model;
using Tableau.VVModel;

namespace Tableau
{
    /// <summary>
    /// Logica di interazione per UCTableau.xaml
    /// </summary>
    public partial class UCTableau
    {
        /// <summary>
        /// View model given to the second constructor; every drawing method and handler reads it,
        /// so it must be set before anything is drawn.
        /// </summary>
        private TableauVVM model;
        /// <summary>
        /// Rooms per row, written by calcolacamere as a side effect; disegnatableau relies on the
        /// value left by the last call of its scaling loop to wrap rows and to decide where a
        /// property starts.
        /// </summary>
        private int camereinorizzontale;
        /// <summary>
        /// Number of rows that fit, also written by calcolacamere; it only feeds the capacity
        /// product that method returns.
        /// </summary>
        private int camereinverticale;
        /// <summary>
        /// Only loads the XAML; model stays null, so the drawing methods are usable only after the
        /// constructor that takes a TableauVVM.
        /// </summary>
        public UCTableau()
        {
            InitializeComponent();
        }
        public UCTableau(TableauVVM model) :this()
        {
            this.model = model;
            this.DataContext = model;
            // AltezzaUC and LarghezzaUC are read from Height and Width after this call, with 30
            // units taken off the width; calcolacamere sizes the grid from them, so they must be
            // set before the first draw below.
            Libreria.InfoPage.ImpostaDimensioniSchermo(this);
            model.AltezzaUC = this.Height;
            model.LarghezzaUC = this.Width - 30;
            // swTastiGrandi chooses between the scaled room board and the large-button guest list;
            // the same choice is repeated on every date or property change.
            if (!model.swTastiGrandi)
                disegnatableau();
            else
                caricatastiGrandi();
            ToolBarTableau tb = new ToolBarTableau(model);
            // Handlers are hooked after the first draw, so the initial build does not pass through
            // them; the date and property events rebuild the whole view, DisegnaCameraEvent
            // redraws one room and DisegnaPastEvent refreshes only the meal counts.
            model.DataCorrenteChanged += new EventHandler<EventArgs>(model_DataCorrenteChanged);
            model.StrutturaCorrenteChanged += new EventHandler<EventArgs>(model_StrutturaCorrenteChanged);
            model.DisegnaCameraEvent += new TableauVVM.DisegnaCameraEventHandler(RidisegnaCamera);
            model.DisegnaPastEvent += new TableauVVM.DisegnaPasti(Model_DisegnaPastEvent);
            stkToolbar.Children.Add(tb);
        }

        /// <summary>
        /// Walks the status bar items and rewrites only the text boxes whose Name matches one given
        /// to the meal value boxes in disegnatableau; UpdateLayout makes the new text be measured
        /// at once.
        /// </summary>
        private void Model_DisegnaPastEvent(DatoPasti datopasti)
        {
            foreach (object o in stsbar.Items)
            {
                if (o is System.Windows.Controls.TextBox)
                {
                    System.Windows.Controls.TextBox tb = o as System.Windows.Controls.TextBox;
                    if (tb.Name == "txtColazioni")
                    {
                        tb.Text = datopasti.Colazioni.ToString();
                        tb.UpdateLayout();
                    }
                    if (tb.Name == "txtPranzi")
                    {
                        tb.Text = datopasti.Pranzi.ToString();
                        tb.UpdateLayout();
                    }
                    if (tb.Name == "txtCene")
                    {
                        tb.Text = datopasti.Cene.ToString();
                        tb.UpdateLayout();
                    }
                }
            }
        }

        /// <summary>
        /// Large-button mode: reloads the rooms, narrows each room's bookings, reduces each room to
        /// one TastiGrandi row and replaces the board with a VisualizzazioneOspiti view.
        /// </summary>
        private void caricatastiGrandi()
        {
            model.CaricaCamere();
            model.DatiTastiGrandi = new ObservableCollection<TastiGrandi>();
            foreach (Risorsa r in model.ListaCamere)
            {
                // The room's collection is replaced, not filtered in place: bookings where neither
                // Incasa nor InPartenza is above zero are dropped, and the second loop sees only
                // the remainder.
                r.Prenotazioni = new ObservableCollection<Prenotazione>(r.Prenotazioni.Where(x => x.Incasa > 0 || x.InPartenza > 0));
            }
            foreach(Risorsa r in model.ListaCamere)
            {
                Prenotazione? prenotazione;
                TastiGrandi t = new TastiGrandi();
                t.Camera = r.Codice;
                t.Tipologia = r.Tipologia.Descrizione;
                t.Ospiti = new ObservableCollection<string>();
                // A room with no remaining booking still gets a row, with its code and type but no
                // guests, dates or message marker.
                if(r.Prenotazioni != null && r.Prenotazioni.Count != 0)
                {
                    if (r.Prenotazioni.Count > 1)
                    {
                        // With several bookings, a departure today or a room-change out marks the
                        // leaving booking. When all bridator guests have left (Partiti >= Pax) or it is
                        // a change out, the other booking is shown; otherwise the leaving one is
                        // still shown.
                        Prenotazione? partente = r.Prenotazioni.FirstOrDefault(x => x.DataPartenza == model.DataCorrente || x.swCambioout);
                        // Example: bookings A (leaving today, Pax 2) and B. With A.Partiti at 2
                        // the row shows B; with A.Partiti at 1 it still shows A. If no booking is
                        // leaving, the first one in the collection is used.
                        if(partente != null)
                        {
                            if (partente.Partiti >= partente.Pax || partente.swCambioout)
                                prenotazione = r.Prenotazioni.FirstOrDefault(x => x.Id != partente.Id);
                            else
                                prenotazione = r.Prenotazioni.FirstOrDefault(x => x.Id == partente.Id);
                            
                        }
                        else
                            prenotazione = r.Prenotazioni.FirstOrDefault();
                    }
                    else
                        prenotazione = r.Prenotazioni.FirstOrDefault();
                    // Guest names and agency come from the tooltip text, split on
                    // Environment.NewLine; a line starting with "Ospite " loses its first 11
                    // characters and one starting with "Agenzia" its first 10, so this parsing
                    // depends on how TooltipText is built.
                    if (!string.IsNullOrEmpty(prenotazione.TooltipText))
                    {
                        foreach(string v in prenotazione.TooltipText.Split(new string[]{ Environment.NewLine }, StringSplitOptions.None))
                        {
                            if (v.StartsWith("Ospite "))
                                t.Ospiti.Add(v.Substring(11));
                            if (v.StartsWith("Agenzia"))
                                t.Agenzia = v.Substring(10);
                        }
                    }
                    t.DataArrivo = prenotazione.DataArrivo;
                    t.DataPartenza = prenotazione.DataPartenza;
                    // The message marker is visible only when the chosen booking has swPrivacy
                    // set.
                    t.swMessaggi = prenotazione.swPrivacy ? Visibility.Visible : Visibility.Collapsed;
                }
                else
                    t.swMessaggi = Visibility.Collapsed;
                model.DatiTastiGrandi.Add(t);
            }
            VisualizzazioneOspiti tt = new VisualizzazioneOspiti(model);
            // The central panel then holds only this view, so RidisegnaCamera finds no
            // CameraTableau to redraw while this mode is showing.
            stkCentrale.Children.Clear();
            stkCentrale.Children.Add(tt);
        }

        /// <summary>
        /// A property change rebuilds the current view from scratch, in whichever mode is active.
        /// </summary>
        private void model_StrutturaCorrenteChanged(object? sender, EventArgs e)
        {
            if (!model.swTastiGrandi)
                disegnatableau();
            else
                caricatastiGrandi();
        }

        private void model_DataCorrenteChanged(object? sender, EventArgs e)
        {
            // Wait cursor is set globally for the rebuild and put back to the arrow afterwards.
            System.Windows.Input.Mouse.OverrideCursor = System.Windows.Input.Cursors.Wait;
            // Viewing a day other than the working date turns automatic refresh off; it comes back
            // on through the room menu handlers, or in disegnatableau when the working date has to
            // be loaded.
            if (model.DataLavoro != model.DataCorrente)
                model.CanRefresh = false;
            if (!model.swTastiGrandi)
                disegnatableau();
            else
                caricatastiGrandi();
            System.Windows.Input.Mouse.OverrideCursor = System.Windows.Input.Cursors.Arrow;
        }

        /// <summary>
        /// Redraws one room in place: a linear search through the central panel for the
        /// CameraTableau whose room Id matches, which is then handed the new bookings.
        /// </summary>
        public void RidisegnaCamera(int idrisorsa, ObservableCollection<Prenotazione> prenotazioni)
        {
            CameraTableau currentcamera = null;
            foreach (object o in stkCentrale.Children)
            {
                if (o is CameraTableau)
                {
                    CameraTableau c = o as CameraTableau;
                    if (c.camera.Id == idrisorsa)
                    {
                        currentcamera = c;
                        break;
                    }
                }
            }
            // No match, as when the large-button view is showing or the room is not on the board,
            // is ignored.
            if (currentcamera == null)
                return;
            currentcamera.Ridisegna(prenotazioni);
        }

        /// <summary>
        /// Rebuilds the board: ensures a working date, reloads rooms, releases the old room
        /// controls, picks a scale so every room fits, places one CameraTableau per room, sums
        /// booking counts and rebuilds the status bar.
        /// </summary>
        private void disegnatableau()
        {
            // With no working date yet, it is loaded, the current date follows it and refresh is
            // enabled.
            if (Libreria.FunzioniNumeriche.IsNullOrZero(model.DataLavoro))
            {
                model.LeggiDatalavoro();
                model.DataCorrente = model.DataLavoro;
                model.CanRefresh = true;
            }
            double Coefficiente = 1;
            int numerocamereoccupate = 0;
            int numerocameredapartire = 0;
            int numerocamereinarrivo = 0;
            int numeropaxpresenti = 0;
            int numeropax = 0;
            int numeropasti = 0;
            model.CaricaCamere();
            // Must run before Clear, since it walks the current children to unhook this control's
            // handlers and dispose the room controls.
            stkCentraleDispose();
            stkCentrale.Children.Clear();
            // With more than one property, one extra slot per property is reserved, so 20 rooms in
            // 2 properties need 22 slots; a single property needs only its rooms.
            int numstrutture = model.ListaCamere.Select(s => s.Struttura.Id).Distinct().Count();
            int tot = model.ListaCamere.Count;
            if (numstrutture != 1)
                tot += numstrutture;
            // Shrinks the scale in 0.02 steps until the grid holds tot. Example: width 1250,
            // height 800, 30 slots: at 1 the grid is 5 across by 5 down (25), at 0.96 still 25,
            // and at about 0.94 it becomes 5 by 6 (30), so the loop stops there and
            // camereinorizzontale stays 5.
            while (calcolacamere(Coefficiente) < tot)
            {
                Coefficiente = Coefficiente - 0.02;
            }
            int camera = 0;
            int IdStruttura = 0;
            int index = 0;
            int gg = 0;
            // LicenzaUso equal to "994" switches to a fixed layout of 14 named groups; any other
            // value uses the scaled grid.
            if (Libreria.InfoGlobali.LicenzaUso != "994")
            {
                // index is the position across a row, at 210 units per room, and gg is the row, at
                // 110 units; both are scaled by Coefficiente.
                while (camera < model.ListaCamere.Count)
                {
                    Risorsa r = model.ListaCamere[camera];
                    CameraTableau cam = new CameraTableau(r, model.DataCorrente, model.DataLavoro);
                    if (model.ListaStrutture.Count() > 0)
                    {
                        // The current property is taken from the room at the start and when the
                        // room index equals the row length. A change of property after that resets
                        // index and moves on to the next line (gg), so each property starts on bridator
                        // own line.
                        if (IdStruttura == 0 || camera == camereinorizzontale)
                            IdStruttura = model.ListaCamere[camera].Struttura.Id;
                        if (IdStruttura != model.ListaCamere[camera].Struttura.Id)
                        {
                            IdStruttura = model.ListaCamere[camera].Struttura.Id;
                            index = 0;
                            gg++;
                        }
                    }
                    if (Coefficiente < 1)
                    {
                        System.Windows.Media.ScaleTransform transform = new System.Windows.Media.ScaleTransform(Coefficiente, Coefficiente);
                        cam.LayoutTransform = transform;
                    }
                    // Room width plus a 10-unit gap per slot and a 20-unit lead, all scaled; at
                    // scale 1, index 2 gives 420 + 30 + 20 = 470. This value goes in as the first,
                    // left, side of the Thickness, and the gg value as its top.
                    double top = (index * 210 * Coefficiente) + ((index + 1) * 10 * Coefficiente) + (20 * Coefficiente);
                    // 110 units per row plus 10-unit gaps; at scale 1, row 1 gives 110 + 20 = 130.
                    double left = (gg * 110 * Coefficiente) + ((gg + 1) * 10 * Coefficiente);
                    cam.HorizontalAlignment = System.Windows.HorizontalAlignment.Left;
                    cam.VerticalAlignment = System.Windows.VerticalAlignment.Top;
                    cam.Margin = new System.Windows.Thickness(top, left, 0, 0);
                    System.Windows.Media.Effects.DropShadowEffect e = new System.Windows.Media.Effects.DropShadowEffect();
                    e.Color = System.Windows.Media.Colors.Black;
                    cam.Effect = e;
                    stkCentrale.Children.Add(cam);
                    // The counts skip any booking whose Stato is "CC". This one counts bookings
                    // arriving on the current date, the next one bookings leaving on it, and the
                    // third bookings leaving later that are not a room-change in.
                    numerocamereoccupate = numerocamereoccupate + model.ListaCamere[camera].Prenotazioni.Count(c => c.DataArrivo == model.DataCorrente && c.Stato != "CC");
                    numerocamereinarrivo = numerocamereinarrivo + model.ListaCamere[camera].Prenotazioni.Count(c => c.DataPartenza == model.DataCorrente && c.Stato != "CC");
                    numerocameredapartire = numerocameredapartire + model.ListaCamere[camera].Prenotazioni.Count(c => c.DataPartenza > model.DataCorrente && c.Stato != "CC" && !c.swCambioin);
                    // numeropaxpresenti sums Pax and numeropax sums Incasa, with missing values
                    // counting as zero; numeropasti counts bookings with swParcheggio leaving on
                    // the current date.
                    numeropaxpresenti = numeropaxpresenti + model.ListaCamere[camera].Prenotazioni.Where(p => p.Stato != "CC").Sum(c => c.Pax);
                    numeropax = numeropax + model.ListaCamere[camera].Prenotazioni.Where(p => p.Stato != "CC").Sum(c => c.Incasa).GetValueOrDefault();
                    numeropasti = numeropasti + model.ListaCamere[camera].Prenotazioni.Count(c => c.swParcheggio && c.DataPartenza == model.DataCorrente);
                    // Every handler hooked here is removed again in stkCentraleDispose before the
                    // next rebuild; a new event added here needs a matching removal there.
                    cam.GetMessaggi += new CameraTableau.GetMessaggiEventHandler(camera_GetMessaggi);
                    cam.Rifare += new CameraTableau.RifareEventHandler(camera_Rifare);
                    cam.ChiusuraCamera += new CameraTableau.ChiusuraCameraEventHandler(camera_ChiusuraCamera);
                    cam.RiaperturaCamera += new CameraTableau.RiaperturaCameraEventHandler(camera_RiaperturaCamera);
                    cam.DisabilitatoTimer += new CameraTableau.DisabilitatoTimerEventHandler(camera_ApertoMenu);
                    cam.AbilitatoTimer += new CameraTableau.AbilitatoTimerMenuEventHandler(camera_ChiusoMenu);
                    cam.PrecontoEvent += new CameraTableau.PrecontoEventHandler(camera_PrecontoEvent);
                    cam.CambioCamera += new CameraTableau.CambioCameraEventHandler(camera_CambioCamera);
                    cam.BloccaAddebitiEvent += new CameraTableau.BloccaAddebitiEventHandler(camera_BloccaAddebitiEvent);
                    cam.PassantiEvent += new CameraTableau.PassantiEventHandler(camera_PassantiEvent);
                    cam.VaiAComponenteEvent += new CameraTableau.VaiAComponenteEventHandler(Camera_VaiAComponenteEvent);
                    cam.IsLockedEvent += new CameraTableau.IsLockedEventHandler(Camera_IsLockedEvent);
                    cam.SchedeNotificaEvent += new CameraTableau.SchedeNotificaEventHandler(Camera_SchedeNotificaEvent);
                    camera++;
                    index++;
                    // Wraps after camereinorizzontale rooms, the row length left by the scaling
                    // loop.
                    if (index >= camereinorizzontale)
                    {
                        index = 0;
                        gg++;
                    }
                }
            }
            else
            {
                int ngruppicamere = 14;
                string[] nomigruppi = new string[] { "CAM PRIVATA", "7400", "SERENITY", "SUN", "SWEET", "STYLE", "SUGAR", "SURPRISE", "SILVER", "SUNSHINE", "SEA", "SUNFLOWER", "SMILE", "SILK" };
                // Here the scale comes from the width alone: the width less 80 is split into 14
                // whole-number columns and divided by the 210-unit room width. Example:
                // LarghezzaUC 1550 gives 1470 / 14 = 105, so the scale is 0.5.
                Coefficiente = (double)(int)Math.Truncate((model.LarghezzaUC - 80) / ngruppicamere);
                Coefficiente = Coefficiente / 210;
                
                // Genera la prima riga per indicare i vari livelli
                for (int raggruppamento = 1; raggruppamento <= ngruppicamere; raggruppamento++)
                {
                    // Each group gets one column with a header box at the top; at scale 0.5,
                    // column index 1 starts at 105 + 10 + 10 = 125, and the header is 100 wide by
                    // 20 high.
                    double x_left = (index * 210 * Coefficiente) + ((index + 1) * 10 * Coefficiente) + (20 * Coefficiente);
                    System.Windows.Controls.Border border = new System.Windows.Controls.Border();
                    border.VerticalAlignment = System.Windows.VerticalAlignment.Top;
                    border.HorizontalAlignment = System.Windows.HorizontalAlignment.Left;
                    border.BorderThickness = new Thickness(1);
                    border.BorderBrush = System.Windows.Media.Brushes.Black;
                    border.Margin = new System.Windows.Thickness(x_left, (10 * Coefficiente), 0, 0);
                    border.Width = 200 * Coefficiente;
                    border.Height = 40 * Coefficiente;
                    System.Windows.Controls.TextBlock txt = new System.Windows.Controls.TextBlock();
                    txt.FontWeight = System.Windows.FontWeights.Bold;
                    txt.Text = nomigruppi[raggruppamento-1];
                    txt.HorizontalAlignment = HorizontalAlignment.Center;
                    txt.VerticalAlignment = VerticalAlignment.Center;
                    border.Child = txt;
                    stkCentrale.Children.Add(border);
                    // gg restarts for each group, so the rooms stack downward in the group's
                    // column.
                    gg = 0;
                    // Only rooms whose Raggruppamento is 1 to 14 are placed, ordered by Ordine and
                    // then Codice; any other room does not appear in this layout.
                    foreach (Risorsa r in model.ListaCamere.Where(c => c.Raggruppamento == raggruppamento).OrderBy(c=> c.Ordine).ThenBy(c => c.Codice))
                    {
                        CameraTableau cam = new CameraTableau(r, model.DataCorrente, model.DataLavoro);
                        if (Coefficiente < 1)
                        {
                            System.Windows.Media.ScaleTransform transform = new System.Windows.Media.ScaleTransform(Coefficiente, Coefficiente);
                            cam.LayoutTransform = transform;
                        }
                        double left = (index * 210 * Coefficiente) + ((index + 1) * 10 * Coefficiente) + (20 * Coefficiente);
                        // Rooms start 50 scaled units down, below the header; at scale 0.5 the
                        // first room sits at 5 + 25 = 30.
                        double top = (gg * 110 * Coefficiente) + ((gg + 1) * 10 * Coefficiente) + (50 * Coefficiente);
                        cam.HorizontalAlignment = System.Windows.HorizontalAlignment.Left;
                        cam.VerticalAlignment = System.Windows.VerticalAlignment.Top;
                        cam.Margin = new System.Windows.Thickness(left, top, 0, 0);
                        System.Windows.Media.Effects.DropShadowEffect e = new System.Windows.Media.Effects.DropShadowEffect();
                        e.Color = System.Windows.Media.Colors.Black;
                        cam.Effect = e;
                        stkCentrale.Children.Add(cam);
                        numerocamereoccupate = numerocamereoccupate + model.ListaCamere[camera].Prenotazioni.Count(c => c.DataArrivo == model.DataCorrente && c.Stato != "CC");
                        numerocamereinarrivo = numerocamereinarrivo + model.ListaCamere[camera].Prenotazioni.Count(c => c.DataPartenza == model.DataCorrente && c.Stato != "CC");
                        numerocameredapartire = numerocameredapartire + model.ListaCamere[camera].Prenotazioni.Count(c => c.DataPartenza > model.DataCorrente && c.Stato != "CC" && !c.swCambioin);
                        numeropaxpresenti = numeropaxpresenti + model.ListaCamere[camera].Prenotazioni.Where(p=> p.Stato != "CC").Sum(c => c.Pax);
                        numeropax = numeropax + model.ListaCamere[camera].Prenotazioni.Where(p => p.Stato != "CC").Sum(c => c.Incasa).GetValueOrDefault();
                        numeropasti = numeropasti + model.ListaCamere[camera].Prenotazioni.Count(c => c.swParcheggio && c.DataPartenza == model.DataCorrente);
                        cam.GetMessaggi += new CameraTableau.GetMessaggiEventHandler(camera_GetMessaggi);
                        cam.Rifare += new CameraTableau.RifareEventHandler(camera_Rifare);
                        cam.ChiusuraCamera += new CameraTableau.ChiusuraCameraEventHandler(camera_ChiusuraCamera);
                        cam.RiaperturaCamera += new CameraTableau.RiaperturaCameraEventHandler(camera_RiaperturaCamera);
                        cam.DisabilitatoTimer += new CameraTableau.DisabilitatoTimerEventHandler(camera_ApertoMenu);
                        cam.AbilitatoTimer += new CameraTableau.AbilitatoTimerMenuEventHandler(camera_ChiusoMenu);
                        cam.PrecontoEvent += new CameraTableau.PrecontoEventHandler(camera_PrecontoEvent);
                        cam.CambioCamera += new CameraTableau.CambioCameraEventHandler(camera_CambioCamera);
                        cam.BloccaAddebitiEvent += new CameraTableau.BloccaAddebitiEventHandler(camera_BloccaAddebitiEvent);
                        cam.VaiAComponenteEvent += new CameraTableau.VaiAComponenteEventHandler(Camera_VaiAComponenteEvent);
                        cam.PassantiEvent += new CameraTableau.PassantiEventHandler(camera_PassantiEvent);
                        cam.IsLockedEvent += new CameraTableau.IsLockedEventHandler(Camera_IsLockedEvent);
                        cam.SchedeNotificaEvent += new CameraTableau.SchedeNotificaEventHandler(Camera_SchedeNotificaEvent);
                        camera++;
                        gg++;
                    }
                    // The next group moves one column to the right.
                    index++;
                }

            }
            // The status bar is rebuilt as label and value pairs of read-only boxes, with the
            // values taken from the counters above.
            stsbar.Items.Clear();
            System.Windows.Controls.TextBox tbin = nuovaTBStatusbar();
            tbin.Text = "Camere Occupate";
            stsbar.Items.Add(tbin);
            System.Windows.Controls.TextBox t = nuovaTBStatusbar();
            t.Text = numerocameredapartire.ToString();
            stsbar.Items.Add(t);
            // Hovering this value box opens the per-type occupancy list.
            t.MouseEnter += new System.Windows.Input.MouseEventHandler(quanteoccupate_MouseEnter);
            System.Windows.Controls.TextBox tbout = nuovaTBStatusbar();
            tbout.Text = "Camere in Arrivo";
            stsbar.Items.Add(tbout);
            System.Windows.Controls.TextBox tb = nuovaTBStatusbar();
            tb.Text = numerocamereoccupate.ToString();
            stsbar.Items.Add(tb);
            System.Windows.Controls.TextBox tbintor = nuovaTBStatusbar();
            tbintor.Text = "Camere in Partenza";
            stsbar.Items.Add(tbintor);
            System.Windows.Controls.TextBox tbi = nuovaTBStatusbar();
            tbi.Text = numerocamereinarrivo.ToString();
            stsbar.Items.Add(tbi);
            System.Windows.Controls.TextBox tbpark = nuovaTBStatusbar();
            tbpark.Text = "Camere in Parcheggio";
            stsbar.Items.Add(tbpark);
            System.Windows.Controls.TextBox tbip = nuovaTBStatusbar();
            tbip.Text = numeropasti.ToString();
            // Hovering the parking value lists the rooms behind the numeropasti count.
            tbip.MouseEnter += new System.Windows.Input.MouseEventHandler(txtparcheggio_MouseEnter);
            stsbar.Items.Add(tbip);
            System.Windows.Controls.TextBox tbiPaxin = nuovaTBStatusbar();
            tbiPaxin.Text = "Pax presenti";
            stsbar.Items.Add(tbiPaxin);
            System.Windows.Controls.TextBox tbipp = nuovaTBStatusbar();
            tbipp.Text = numeropax.ToString();
            stsbar.Items.Add(tbipp);
            
            System.Windows.Controls.TextBox tbiPax = nuovaTBStatusbar();
            tbiPax.Text = "Pax totali";
            stsbar.Items.Add(tbiPax);
            System.Windows.Controls.TextBox tbip3 = nuovaTBStatusbar();
            tbip3.Text = numeropaxpresenti.ToString();
            stsbar.Items.Add(tbip3);

            System.Windows.Controls.TextBox tbCo = nuovaTBStatusbar();
            tbCo.Text = "Colazioni";
            stsbar.Items.Add(tbCo);
            System.Windows.Controls.TextBox tbCO = nuovaTBStatusbar();
            // The meal value boxes are named so Model_DisegnaPastEvent can find and update them
            // without a full redraw; their first values come from model.DatoPasti.
            tbCO.Name = "txtColazioni";
            tbCO.Text = model.DatoPasti.Colazioni.ToString();
            stsbar.Items.Add(tbCO);

            System.Windows.Controls.TextBox tbPr = nuovaTBStatusbar();
            tbPr.Text = "Pranzi";
            stsbar.Items.Add(tbPr);
            System.Windows.Controls.TextBox tbPR = nuovaTBStatusbar();
            tbPR.Name = "txtPranzi";
            tbPR.Text = model.DatoPasti.Pranzi.ToString();
            stsbar.Items.Add(tbPR);

            System.Windows.Controls.TextBox tbCe = nuovaTBStatusbar();
            tbCe.Text = "Cene";
            stsbar.Items.Add(tbCe);
            System.Windows.Controls.TextBox tbCE = nuovaTBStatusbar();
            tbCE.Name = "txtCene";
            tbCE.Text = model.DatoPasti.Cene.ToString();
            stsbar.Items.Add(tbCE);
        }

        /// <summary>
        /// This handler and the next ones, down to BloccaAddebiti, pass the room control's event
        /// data straight to the matching model method.
        /// </summary>
        private void Camera_VaiAComponenteEvent(int idanagrafica)
        {
            model.VaiAComponente(idanagrafica);
        }

        /// <summary>
        /// Returns the model's answer, so the room control learns whether this booking is locked.
        /// </summary>
        private bool Camera_IsLockedEvent(int idprenotazione)
        {
            return model.IsLocked(idprenotazione);
        }

        private void Camera_SchedeNotificaEvent(object sender, CameraEventArgs e)
        {
            model.SchedeNotifica(e.NumeroCamera);        
        }

        private void camera_BloccaAddebitiEvent(object sender, int idprenotazione, int idrisorsa, bool bloccato)
        {
            model.BloccaAddebiti(idprenotazione, idrisorsa, bloccato);
        }

        /// <summary>
        /// Asks for the destination room; a null value from the input box ends the handler with no
        /// change. The move covers the current date up to one day before the booking's DataFine.
        /// </summary>
        private void camera_CambioCamera(object sender, PrenotazioneEventArgs e)
        {
            Controlli.InputBox iimmettiCamera = new Controlli.InputBox("Camera di destinazione", 20);
            iimmettiCamera.ShowDialog();
            if (iimmettiCamera.ValoreStringa == null)
                return;
            model.CambiaCamera(e.IdPrenotazione, e.IdRisorsa, model.DataCorrente, e.DataFine.AddDays(-1), iimmettiCamera.ValoreStringa);

        }

        /// <summary>
        /// Builds a fresh context menu on every hover, with one row per room type and its count of
        /// rooms holding a booking with a non-zero Id, and opens it at once.
        /// </summary>
        private void quanteoccupate_MouseEnter(object sender, System.Windows.Input.MouseEventArgs e)
        {
            System.Windows.Controls.TextBox tb = sender as System.Windows.Controls.TextBox;
            ObservableCollection<DettaglioTipologia> listatipologie = new ObservableCollection<DettaglioTipologia>();
            foreach(Tipologierisorse tipologia in model.ListaTipologie)
            {
                DettaglioTipologia d = new DettaglioTipologia();
                d.Tipologia = tipologia.Codice;
                // A room counts as occupied for bridator type when it has any booking with a non-zero
                // Id.
                d.Occupate = model.ListaCamere.Where(x => x.Prenotazioni.FirstOrDefault(p => p.Id != 0) != null && x.Tipologia.Id == tipologia.Id).Count();
                listatipologie.Add(d);
            }
            WpfDettagliTipologie Window1 = new WpfDettagliTipologie(listatipologie);
            tb.ContextMenu = new System.Windows.Controls.ContextMenu();
            // crealista returns object; the cast gets the list back so its Width and Height can
            // size the menu.
            Controlli.ListView c = crealista(listatipologie) as Controlli.ListView;
            tb.ContextMenu.Items.Add(c);
            tb.ContextMenu.Width = c.Width;
            tb.ContextMenu.Height = c.Height;
            tb.ContextMenu.IsOpen = true;
        }

        private void txtparcheggio_MouseEnter(object sender, System.Windows.Input.MouseEventArgs e)
        {
            System.Windows.Controls.TextBox tb = sender as System.Windows.Controls.TextBox;
            // An open menu is left alone, so moving over the box again does not rebuild it.
            if (tb.ContextMenu != null && tb.ContextMenu.IsOpen)
                return;
            ObservableCollection<DettaglioCamera> dettagli = new ObservableCollection<DettaglioCamera>();

            foreach (Risorsa r in model.ListaCamere)
            {
                // Same filter as numeropasti: parking flag set and departure on the current date.
                foreach(Prenotazione p in r.Prenotazioni.Where(x=> x.swParcheggio && x.DataPartenza == model.DataCorrente))
                {
                    dettagli.Add(new DettaglioCamera() { Camera = p.NumeroCamera, Descrizione = p.Descrizione });
                }
            }
            WpfDettagliCamere Window1 = new WpfDettagliCamere("Parcheggio",dettagli);
            tb.ContextMenu = new System.Windows.Controls.ContextMenu();
            Controlli.ListView c = crealista(dettagli) as Controlli.ListView;
            tb.ContextMenu.Items.Add(c);
            tb.ContextMenu.Width = c.Width;
            tb.ContextMenu.Height = c.Height;
            tb.ContextMenu.IsOpen = true;
        }
        /// <summary>
        /// Builds a two-column list, Camera 50 wide and Descrizione 250 wide, bound to the given
        /// items, with each cell template parsed from a XAML string.
        /// </summary>
        private object crealista(ObservableCollection<DettaglioCamera> dettagli)
        {
            Controlli.ListView lista = new Controlli.ListView();
            lista.ItemsSource = dettagli;
            System.Windows.Controls.GridView columns = new System.Windows.Controls.GridView();
            Controlli.GridViewColumn numero = new Controlli.GridViewColumn();
            numero.Header = "Camera";
            numero.NomeProperty = "Camera";
            numero.Width = 50;
            System.Windows.DataTemplate dt = new System.Windows.DataTemplate();
            System.IO.MemoryStream stream = null;
            System.Windows.Markup.ParserContext context = null;
            string DataTemplate = string.Empty;
            DataTemplate = "<DataTemplate><TextBlock Text=\"{Binding Camera}\"/></DataTemplate>";
            stream = new System.IO.MemoryStream(System.Text.Encoding.ASCII.GetBytes(DataTemplate));
            // The parser context maps the default namespace to the WPF presentation schema and x
            // to the XAML schema, so DataTemplate and TextBlock resolve without xmlns attributes
            // in the string.
            context = new System.Windows.Markup.ParserContext();
            context.XmlnsDictionary.Add("", "http://schemas.microsoft.com/winfx/2006/xaml/presentation");
            context.XmlnsDictionary.Add("x", "http://schemas.microsoft.com/winfx/2006/xaml");
            dt = (System.Windows.DataTemplate)System.Windows.Markup.XamlReader.Load(stream, context);
            numero.CellTemplate = dt;
            Controlli.GridViewColumn descrizione = new Controlli.GridViewColumn();
            descrizione.Header = "Descrizione";
            descrizione.NomeProperty = "Descrizione";
            descrizione.Width = 250;
            System.Windows.DataTemplate dt1 = new System.Windows.DataTemplate();
            System.IO.MemoryStream stream1 = null;
            System.Windows.Markup.ParserContext context1 = null;
            string DataTemplate1 = string.Empty;
            DataTemplate1 = "<DataTemplate><TextBlock Text=\"{Binding Descrizione}\"/></DataTemplate>";
            stream1 = new System.IO.MemoryStream(System.Text.Encoding.ASCII.GetBytes(DataTemplate1));
            context1 = new System.Windows.Markup.ParserContext();
            context1.XmlnsDictionary.Add("", "http://schemas.microsoft.com/winfx/2006/xaml/presentation");
            context1.XmlnsDictionary.Add("x", "http://schemas.microsoft.com/winfx/2006/xaml");
            dt1 = (System.Windows.DataTemplate)System.Windows.Markup.XamlReader.Load(stream1, context1);
            descrizione.CellTemplate = dt1;
            columns.Columns.Add(numero);
            columns.Columns.Add(descrizione);
            lista.View = columns;
            return lista;
        }
        /// <summary>
        /// Same construction for the occupancy list, with Tipologia 300 wide and Occupate 60 wide.
        /// </summary>
        private object crealista(ObservableCollection<DettaglioTipologia> dettagli)
        {
            Controlli.ListView lista = new Controlli.ListView();
            lista.ItemsSource = dettagli;
            System.Windows.Controls.GridView columns = new System.Windows.Controls.GridView();
            Controlli.GridViewColumn numero = new Controlli.GridViewColumn();
            numero.Header = "Tipologia";
            numero.NomeProperty = "Tipologia";
            numero.Width = 300;
            System.Windows.DataTemplate dt = new System.Windows.DataTemplate();
            System.IO.MemoryStream stream = null;
            System.Windows.Markup.ParserContext context = null;
            string DataTemplate = string.Empty;
            DataTemplate = "<DataTemplate><TextBlock Text=\"{Binding Tipologia}\"/></DataTemplate>";
            stream = new System.IO.MemoryStream(System.Text.Encoding.ASCII.GetBytes(DataTemplate));
            context = new System.Windows.Markup.ParserContext();
            context.XmlnsDictionary.Add("", "http://schemas.microsoft.com/winfx/2006/xaml/presentation");
            context.XmlnsDictionary.Add("x", "http://schemas.microsoft.com/winfx/2006/xaml");
            dt = (System.Windows.DataTemplate)System.Windows.Markup.XamlReader.Load(stream, context);
            numero.CellTemplate = dt;
            Controlli.GridViewColumn descrizione = new Controlli.GridViewColumn();
            descrizione.Header = "Occupate";
            descrizione.NomeProperty = "Occupate";
            descrizione.Width = 60;
            System.Windows.DataTemplate dt1 = new System.Windows.DataTemplate();
            System.IO.MemoryStream stream1 = null;
            System.Windows.Markup.ParserContext context1 = null;
            string DataTemplate1 = string.Empty;
            DataTemplate1 = "<DataTemplate><TextBlock Text=\"{Binding Occupate}\"/></DataTemplate>";
            stream1 = new System.IO.MemoryStream(System.Text.Encoding.ASCII.GetBytes(DataTemplate1));
            context1 = new System.Windows.Markup.ParserContext();
            context1.XmlnsDictionary.Add("", "http://schemas.microsoft.com/winfx/2006/xaml/presentation");
            context1.XmlnsDictionary.Add("x", "http://schemas.microsoft.com/winfx/2006/xaml");
            dt1 = (System.Windows.DataTemplate)System.Windows.Markup.XamlReader.Load(stream1, context1);
            descrizione.CellTemplate = dt1;
            columns.Columns.Add(numero);
            columns.Columns.Add(descrizione);
            lista.View = columns;
            return lista;
        }
        private void camera_PrecontoEvent(object sender, CameraEventArgs e)
        {
            // The argument arrays go to MainWindow.NuovaPagina as they are, and the returned page
            // is not used here.
            object o = Main.MainWindow.NuovaPagina("Conto", "CalcoloEsterno", new object[] { e.ProgressivoPrenotazione, null, e.NumeroCamera });
        }

        private void camera_PassantiEvent(object sender, CameraEventArgs e)
        {
            object o = Main.MainWindow.NuovaPagina("Arrivi", "PassantiEsterno", new object[] { e.NumeroCamera });
        }
        /// <summary>
        /// CanRefresh is off while a room menu is open and on again once it closes.
        /// </summary>
        private void camera_ChiusoMenu(object sender, RoutedEventArgs e)
        {
            model.CanRefresh = true;
        }

        private void camera_ApertoMenu(object sender, RoutedEventArgs e)
        {
            model.CanRefresh = false;
        }

        /// <summary>
        /// Close, reopen, redo and message requests pass the room or booking ids straight to the
        /// model.
        /// </summary>
        private void camera_RiaperturaCamera(object sender, CameraEventArgs e)
        {
            model.RiapriCamera(e.idRisorsa);
        }

        private void camera_ChiusuraCamera(object sender, CameraEventArgs e)
        {
            model.ChiusuraCamera(e.idRisorsa);
        }

        private void camera_Rifare(object sender, CameraEventArgs e)
        {
            model.DaRifare(e.idRisorsa, e.DaRifare);
        }

        private void camera_GetMessaggi(object sender, MessaggiEventArgs e)
        {
            model.MostraMessaggi(e.IdPrenotazione, e.NumeroCamera, e.IdRisorsa);
        }

        /// <summary>
        /// Gray, read-only and not focusable, so each status bar box shows a value without taking
        /// input.
        /// </summary>
        private System.Windows.Controls.TextBox nuovaTBStatusbar()
        {
            System.Windows.Controls.TextBox tb = new System.Windows.Controls.TextBox();
            tb.Background = System.Windows.Media.Brushes.LightGray;
            tb.Focusable = false;
            tb.IsReadOnly = true;
            return tb;
        }
        /// <summary>
        /// Capacity of the board at a given scale, with rooms of 210 by 110 units; 80 units are
        /// held back on each axis, plus one more 110-unit row vertically. Both counts are stored in
        /// the fields as well as multiplied, so every call changes the row length that
        /// disegnatableau wraps on.
        /// </summary>
        private int calcolacamere(double coefficiente)
        {
            camereinorizzontale = (int)Math.Truncate((model.LarghezzaUC - (80 * coefficiente)) / (210 * coefficiente));
            camereinverticale = (int)Math.Truncate((model.AltezzaUC - (80 * coefficiente) - (110 * coefficiente)) / (110 * coefficiente));
            return ((camereinverticale) * (camereinorizzontale));
        }
        /// <summary>
        /// Releases the board before it is cleared: lines and rectangles lose their DataContext,
        /// and each CameraTableau has the disegnatableau handlers removed and is disposed. Removing
        /// with a new delegate works because delegates to the same method on the same instance
        /// compare equal.
        /// </summary>
        private void stkCentraleDispose()
        {
            foreach(object o in stkCentrale.Children)
            {
                switch(o)
                {
                    case System.Windows.Shapes.Line:
                        System.Windows.Shapes.Line l = (System.Windows.Shapes.Line)o;
                        l.DataContext = null;
                        l = null;
                        break;
                    case System.Windows.Shapes.Rectangle:
                        System.Windows.Shapes.Rectangle r = (System.Windows.Shapes.Rectangle)o;
                        r.DataContext = null;
                        r = null;
                        break;
                    case CameraTableau:
                        CameraTableau c = (CameraTableau)o;
                        c.GetMessaggi -= new CameraTableau.GetMessaggiEventHandler(camera_GetMessaggi);
                        c.Rifare -= new CameraTableau.RifareEventHandler(camera_Rifare);
                        c.ChiusuraCamera -= new CameraTableau.ChiusuraCameraEventHandler(camera_ChiusuraCamera);
                        c.RiaperturaCamera -= new CameraTableau.RiaperturaCameraEventHandler(camera_RiaperturaCamera);
                        c.DisabilitatoTimer -= new CameraTableau.DisabilitatoTimerEventHandler(camera_ApertoMenu);
                        c.AbilitatoTimer -= new CameraTableau.AbilitatoTimerMenuEventHandler(camera_ChiusoMenu);
                        c.PrecontoEvent -= new CameraTableau.PrecontoEventHandler(camera_PrecontoEvent);
                        c.CambioCamera -= new CameraTableau.CambioCameraEventHandler(camera_CambioCamera);
                        c.BloccaAddebitiEvent -= new CameraTableau.BloccaAddebitiEventHandler(camera_BloccaAddebitiEvent);
                        c.PassantiEvent -= new CameraTableau.PassantiEventHandler(camera_PassantiEvent);
                        c.IsLockedEvent -= new CameraTableau.IsLockedEventHandler(Camera_IsLockedEvent);
                        c.SchedeNotificaEvent -= new CameraTableau.SchedeNotificaEventHandler(Camera_SchedeNotificaEvent);
                        c.VaiAComponenteEvent -= new CameraTableau.VaiAComponenteEventHandler(Camera_VaiAComponenteEvent);
                        c.Dispose();
                        break;
                }

            }
        }
    }
}
