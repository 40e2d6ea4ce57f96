/*
 * Draws one room tile of a WPF hotel tableau, including its labels, status icons, background
 * colour, tooltip and right-click menu, for one room resource on one display date. The constructor
 * stores the Risorsa as both DataContext and the camera field, then inizializza merges the room's
 * reservations when there are more than two and picks one. Assigning PrenotazioneCorrente redraws
 * the whole tile and rebuilds the context menu through getMenuItem. Menu handlers either raise
 * events for the host or open pages through MainWindow.NuovaPagina. Ridisegna and
 * prossimaprenotazione redraw the tile again, and Dispose releases elements and detaches menu
 * handlers.
 */
using Libreria;
using LibreriaHotel;
using LibreriaHotel.Model;
using Main;
using Tableau;
using Tableau.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;
using System.Windows.Media.Imaging;

namespace Tableau.ControlliTableau
{
    /// <summary>
    /// Logica di interazione per CameraTableau.xaml
    /// </summary>
    public partial class CameraTableau : UserControl
    {
        /// <summary>
        /// Backing field for PrenotazioneCorrente; the menu handlers read it directly and the
        /// setter, which redraws the tile, is skipped when it is written here.
        /// </summary>
        Prenotazione prenotazionecorrente;
        /// <summary>
        /// Every assignment redraws the tile, even with the same value: the shared menu is emptied
        /// and restarted with a room header and a separator. The setter casts DataContext to
        /// Risorsa and reads the camera field, so both must be set before the first assignment, as
        /// the constructor does.
        /// </summary>
        public Prenotazione PrenotazioneCorrente { get { return prenotazionecorrente; } set { prenotazionecorrente = value; menu.Items.Clear(); menu.Items.Add(new MenuItem() { Header = "Camera " + ((Risorsa)DataContext).Codice.ToString() }); menu.Items.Add(new Separator());
                Risorsa cam = ((Risorsa)DataContext);
                lblPreparazione.Content = cam.Preparazione;
                // A room flagged as not remade shows the fixed text instead of its preparation
                // value.
                if (cam.swNonRifatta == true)
                    lblPreparazione.Content = "NON RIF.";
                lblPreparazione.Foreground = Brushes.White;
                // A null reservation and a reservation with Id 0 are both drawn as a vacant room.
                if (prenotazionecorrente == null || prenotazionecorrente.Id == 0)
                {
                    lblprenotazione.Content = ((Risorsa)DataContext).Codice.ToString();
                    lblprenotazione.Foreground = Brushes.White;
                    lbltipologia.Content = cam.Tipologia.Codice;
                    // For the two license codes checked here, a non-empty resource description
                    // replaces the room type code. It is read before the clearing further down, so
                    // it shows whatever the previous assignment left in Descrizione.
                    if ((InfoGlobali.LicenzaUso == "833" || InfoGlobali.LicenzaUso == "965") && !String.IsNullOrEmpty(cam.Descrizione))
                        lbltipologia.Content = cam.Descrizione;
                    lbltipologia.Foreground = Brushes.White;
                    // The configured colour string must be a form BrushConverter can parse, or the
                    // conversion throws.
                    stkcentro.Background = (Brush)new BrushConverter().ConvertFromString(VarieHotel.GetObviTix().ColoreTableauLibera);
                    tp = null;
                    menu.Items.Add(getMenuItem(TipiMenuItem.NuovaPrenotazione));
                    // A placeholder reservation can still carry the to-redo flag, which picks
                    // between Da Rifare and Rifatta. With no reservation object at all, Rifatta is
                    // added.
                    if (prenotazionecorrente != null && prenotazionecorrente.swDaRifare != true)
                        menu.Items.Add(getMenuItem(TipiMenuItem.DaRifare));
                    else
                        menu.Items.Add(getMenuItem(TipiMenuItem.Rifatta));
                    menu.Items.Add(getMenuItem(TipiMenuItem.ChiusuraCamera));
                    menu.Items.Add(getMenuItem(TipiMenuItem.CheckInPassanti));
                    // The maid icon needs a housekeeping state and an active HouseKeeping module
                    // for today's date.
                    if (prenotazionecorrente != null && (!String.IsNullOrEmpty(prenotazionecorrente.StatoHK)) && Varie.controlloattivazionemodulo((int)enumModuli.HouseKeeping, DateTime.Today) == true)
                    {
                        cnvcameriera.Visibility = Visibility.Visible;
                        BitmapImage bi = new BitmapImage();
                        bi.BeginInit();
                        switch (prenotazionecorrente.StatoHK)
                        {
                            case "A":
                                bi.UriSource = new Uri("Images/camerieraA.png", UriKind.Relative);
                                break;
                            case "O":
                                bi.UriSource = new Uri("Images/camerieraO.png", UriKind.Relative);
                                break;
                            case "N":
                                bi.UriSource = new Uri("Images/camerieraN.png", UriKind.Relative);
                                break;
                            case "I":
                                bi.UriSource = new Uri("Images/camerieraI.png", UriKind.Relative);
                                break;
                            case "C":
                                bi.UriSource = new Uri("Images/camerieraF.png", UriKind.Relative);
                                break;
                            case "P":
                                bi.UriSource = new Uri("Images/camerieraP.png", UriKind.Relative);
                                break;
                        }
                        bi.EndInit();
                        ImgCameriera.Source = bi;
                    }
                    else
                    {
                        // Without a housekeeping image, the maid canvas still appears as a plain
                        // marker when the room is flagged to be redone.
                        if (prenotazionecorrente != null && prenotazionecorrente.swDaRifare == true)
                            cnvcameriera.Visibility = Visibility.Visible;
                        else
                            cnvcameriera.Visibility = Visibility.Hidden;
                    }
                    ((Risorsa)DataContext).Descrizione = string.Empty;
                }
                else
                {
                    
                    // On a single-reservation room that is not closed ("CC"), a day of arrival,
                    // departure or room change still allows a new booking or closing the room. For
                    // example, a guest leaving on the display date frees the room for a new
                    // arrival.
                    if (camera.Prenotazioni.Count == 1 && PrenotazioneCorrente.Stato != "CC" && (PrenotazioneCorrente.DataArrivo == datacorrente || PrenotazioneCorrente.DataPartenza == datacorrente || PrenotazioneCorrente.swCambioin == true || PrenotazioneCorrente.swCambioout==true))
                    {
                        menu.Items.Add(getMenuItem(TipiMenuItem.NuovaPrenotazione));
                        menu.Items.Add(getMenuItem(TipiMenuItem.ChiusuraCamera));
                    }
                    // The setter can run again on the same tile, so these icons are reset to
                    // hidden before the conditions below show them again.
                    chkin.Visibility = Visibility.Hidden;
                    chkout.Visibility = Visibility.Hidden;
                    cnvmessaggi.Visibility = Visibility.Hidden;
                    cnvaddebiti.Visibility = Visibility.Hidden;
                    cnvcameriera.Visibility = Visibility.Hidden;
                    cnvprivacy.Visibility = Visibility.Hidden;
                    btnprossimaprenotazione.Visibility = Visibility.Hidden;
                    // A reservation with no colour is drawn on white. The arrival, departure and
                    // closed colours below override this colour.
                    if (String.IsNullOrEmpty(prenotazionecorrente.Colore))
                        stkcentro.Background = Brushes.White;
                    else
                        stkcentro.Background = (Brush)new BrushConverter().ConvertFromString(prenotazionecorrente.Colore);
                    // A new tooltip holds the reservation text and is kept in tp. The constructor
                    // assigns tp to ToolTip again after the first draw.
                    tp = new ToolTip();
                    tp.Content = prenotazionecorrente.TooltipText;
                    tp.StaysOpen = true;
                    ToolTip = tp;
                    lblprenotazione.HorizontalContentAlignment = System.Windows.HorizontalAlignment.Center;
                    lblprenotazione.VerticalContentAlignment = System.Windows.VerticalAlignment.Center;

                    ((Risorsa)DataContext).Descrizione = prenotazionecorrente.Descrizione;
                    lblprenotazione.Content = prenotazionecorrente.NumeroCamera;
                    // For this license code, every "B" in the displayed number is removed, so
                    // "12B" becomes "12".
                    if (InfoGlobali.LicenzaUso == "1062" && lblprenotazione.Content.ToString().EndsWith("B"))
                        lblprenotazione.Content = lblprenotazione.Content.ToString().Replace("B", "");
                    lbltipologia.Content = cam.Tipologia.Codice;
                    if ((InfoGlobali.LicenzaUso == "833" || InfoGlobali.LicenzaUso == "965") && !String.IsNullOrEmpty(cam.Descrizione))
                        lbltipologia.Content = cam.Descrizione;
                    // Records whether a check-in or check-out tick is shown. When it ends up
                    // false, the empty-check placeholder is shown instead.
                    bool cond = false;
                    if (prenotazionecorrente.swPrivacy)
                        cnvprivacy.Visibility = Visibility.Visible;
                    // The beach-umbrella icon is shown for this license, or in debug mode on a
                    // database whose name contains the checked text, and only when an umbrella
                    // value exists.
                    if ((InfoGlobali.LicenzaUso == "862" || (InfoGlobali.ModalitaDebug && InfoGlobali.DatabaseCorrente.ToLower().Contains("renrilor"))) && !String.IsNullOrEmpty(prenotazionecorrente.Ombrellone))
                    {
                        cnvombrellone.Visibility = Visibility.Visible;
                        cnvombrellone.ToolTip = prenotazionecorrente.Ombrellone;
                    }
                    if (!String.IsNullOrEmpty(prenotazionecorrente.Attivita))
                    {
                        cnvattivita.Visibility = Visibility.Visible;
                        cnvattivita.ToolTip = prenotazionecorrente.Attivita;
                    }
                    if (prenotazionecorrente.swLateCkout)
                    {
                        cnvlateckout.Visibility = Visibility.Visible;
                        // Keeps the first five characters of the departure time's string form as
                        // the tooltip, so that string must have at least five characters.
                        if (prenotazionecorrente.OraPartenza.HasValue)
                            cnvlateckout.ToolTip = prenotazionecorrente.OraPartenza.ToString().Substring(0, 5);
                    }
                    // When both room-change flags are set, the change-out icon wins. Either way,
                    // the check-in tick is collapsed for a room change that is not closed.
                    if ((prenotazionecorrente.swCambioout == true || prenotazionecorrente.swCambioin == true) && prenotazionecorrente.Stato != "CC")
                    {
                        if (prenotazionecorrente.swCambioout)
                        {
                            chkin.Visibility = Visibility.Collapsed;
                            cambioout.Visibility = Visibility.Visible;
                        }
                        else
                        {
                            chkin.Visibility = Visibility.Collapsed;
                            cambioin.Visibility = Visibility.Visible;
                        }
                    }
                    else
                    {
                        cambioin.Visibility = Visibility.Collapsed;
                        cambioout.Visibility = Visibility.Collapsed;
                    }

                    if (prenotazionecorrente.Stato != "CC")
                    {
                        // Check In is offered only on the working date, not the display date, and
                        // only while no guest has checked in yet.
                        if (PrenotazioneCorrente.DataArrivo == datalavoro && PrenotazioneCorrente.CheckIn == 0)
                            menu.Items.Add(getMenuItem(TipiMenuItem.CheckIn));
                        // Arrival colour applies on the display date or on a change-in. A later
                        // departure match on the same reservation repaints with the departure
                        // colour.
                        if (prenotazionecorrente.DataArrivo == datacorrente || prenotazionecorrente.swCambioin == true)
                        {
                            stkcentro.Background = (Brush)new BrushConverter().ConvertFromString(VarieHotel.GetObviTix().ColoreTableauArrivo);
                            if (prenotazionecorrente.CheckIn > 0)
                            {
                                chkin.Visibility = Visibility.Visible;
                                cond = true;
                            }
                            else
                            {
                                chkin.Visibility = Visibility.Hidden;
                                cond = false;
                            }
                        }
                        // A resource flagged for parking shows the parking icon in place of the
                        // check-out tick. The departure block below runs later and can still make
                        // chkout visible.
                        parcheggio.Visibility = Visibility.Collapsed;
                        if (cam.swParcheggio == true)
                        {
                            chkout.Visibility = Visibility.Collapsed;
                            parcheggio.Visibility = Visibility.Visible;
                        }
                        // The departure test overwrites cond. For example, an arrival with CheckIn
                        // 1 sets cond true, but if the same reservation also departs that day with
                        // CheckOut 0, cond becomes false and the empty-check placeholder appears.
                        if (prenotazionecorrente.DataPartenza == datacorrente || prenotazionecorrente.swCambioout == true)
                        {
                            stkcentro.Background = (Brush)new BrushConverter().ConvertFromString(VarieHotel.GetObviTix().ColoreTableauPartenza);
                            // The departure counts as done when someone has checked out and nobody
                            // is in house, when every guest has checked out, or on a change-out.
                            // For example, with Pax 2, CheckOut 1 and Incasa 1 the tick stays
                            // hidden, and with CheckOut 2 it shows.
                            if ((prenotazionecorrente.CheckOut > 0 && PrenotazioneCorrente.Incasa.GetValueOrDefault() == 0) || prenotazionecorrente.CheckOut == prenotazionecorrente.Pax || prenotazionecorrente.swCambioout == true)
                            {
                                if (prenotazionecorrente.swCambioout == false)
                                    chkout.Visibility = Visibility.Visible;
                                // Walk-in check-in is offered only when the room holds a single
                                // reservation.
                                if(camera.Prenotazioni.Count == 1)
                                    menu.Items.Add(getMenuItem(TipiMenuItem.CheckInPassanti));
                                cond = true;
                            }
                            else
                            {
                                chkout.Visibility = Visibility.Hidden;
                                cond = false;
                            }
                            // Conto appears only when the display date is the working date, nobody
                            // is in house, and either guests are due out or the reservation has
                            // its parking flag.
                            if ((datacorrente == datalavoro && PrenotazioneCorrente.Incasa.GetValueOrDefault() == 0 && (PrenotazioneCorrente.InPartenza.GetValueOrDefault() != 0 || PrenotazioneCorrente.swParcheggio)))
                                menu.Items.Add(getMenuItem(TipiMenuItem.Conto));
                        }
                        if (prenotazionecorrente.nrMessaggi > 0)
                            cnvmessaggi.Visibility = Visibility.Visible;
                        else
                            cnvmessaggi.Visibility = Visibility.Hidden;
                        if (prenotazionecorrente.swAddebiti && (prenotazionecorrente.incasaoggi != 0))
                            cnvaddebiti.Visibility = Visibility.Visible; 
                        else
                            cnvaddebiti.Visibility = Visibility.Hidden;
                        // Same housekeeping icon mapping as in the vacant branch, applied to an
                        // occupied room.
                        if ((!String.IsNullOrEmpty(prenotazionecorrente.StatoHK)) && Varie.controlloattivazionemodulo((int)enumModuli.HouseKeeping,DateTime.Today) == true)
                        {
                            cnvcameriera.Visibility = Visibility.Visible;
                            BitmapImage bi = new BitmapImage();
                            bi.BeginInit();
                            switch (prenotazionecorrente.StatoHK)
                            {
                                case "A":                                    
                                    bi.UriSource = new Uri("Images/camerieraA.png", UriKind.Relative);
                                    break;
                                case "O":
                                    bi.UriSource = new Uri("Images/camerieraO.png", UriKind.Relative);
                                    break;
                                case "N":
                                    bi.UriSource = new Uri("Images/camerieraN.png", UriKind.Relative);
                                    break;
                                case "I":
                                    bi.UriSource = new Uri("Images/camerieraI.png", UriKind.Relative);
                                    break;                                    
                                case "C":
                                    bi.UriSource = new Uri("Images/camerieraF.png", UriKind.Relative);
                                    break;
                                case "P":
                                    bi.UriSource = new Uri("Images/camerieraP.png", UriKind.Relative);
                                    break;
                            }
                            bi.EndInit();
                            ImgCameriera.Source = bi;
                        }
                        else
                        {
                            if (prenotazionecorrente.swDaRifare == true)
                                cnvcameriera.Visibility = Visibility.Visible;
                            else
                                cnvcameriera.Visibility = Visibility.Hidden;
                        }
                        
                        // With no check tick shown, the empty placeholder keeps the icon row
                        // filled.
                        if (cond == false)
                            chkvuota.Visibility = Visibility.Visible;
                        else
                            chkvuota.Visibility = Visibility.Hidden;
                        // Freezing makes the background brush unmodifiable. The lightness
                        // calculation below only reads its colour.
                        stkcentro.Background.Freeze();
                        menu.Items.Add(getMenuItem(TipiMenuItem.Messaggi));
                        // Preconto needs guests in house or guests due to leave.
                        if (PrenotazioneCorrente.Incasa.GetValueOrDefault() != 0 || PrenotazioneCorrente.InPartenza.GetValueOrDefault() != 0)
                            menu.Items.Add(getMenuItem(TipiMenuItem.Preconto));
                        // Addebiti and the charges icon both depend on incasaoggi being non-zero.
                        if (PrenotazioneCorrente.incasaoggi != 0)
                            menu.Items.Add(getMenuItem(TipiMenuItem.Addebiti));
                        if (prenotazionecorrente.swDaRifare != true)
                            menu.Items.Add(getMenuItem(TipiMenuItem.DaRifare));
                        else
                            menu.Items.Add(getMenuItem(TipiMenuItem.Rifatta));
                        menu.Items.Add(getMenuItem(TipiMenuItem.PrenotazioneEsterna));
                        menu.Items.Add(getMenuItem(TipiMenuItem.Ausilio));
                        menu.Items.Add(getMenuItem(TipiMenuItem.ChiusuraCamera));
                        // The block and unblock entries are offered only while someone is in
                        // house, and the current swAddebitiBloccati flag decides which of the two
                        // appears.
                        if (PrenotazioneCorrente.Incasa.GetValueOrDefault() != 0) 
                        {
                            if (PrenotazioneCorrente.swAddebitiBloccati)
                                menu.Items.Add(getMenuItem(TipiMenuItem.SbloccaAddebiti));
                            else
                                menu.Items.Add(getMenuItem(TipiMenuItem.BloccaAddebiti));
                        }
                            
                        // scambio cameruccia
                        if (PrenotazioneCorrente.InPartenza.IsNullOrZero() && PrenotazioneCorrente.Partiti.IsNullOrZero() && !PrenotazioneCorrente.swCambioout && !PrenotazioneCorrente.swCambioin)
                            menu.Items.Add(getMenuItem(TipiMenuItem.CambioCamera));
                        // componenti
                        if (prenotazionecorrente.DatiComponenti != null && prenotazionecorrente.DatiComponenti.Count() != 0)
                        {
                            // The guest submenu is built only when the reservation has at least
                            // one component. Each entry stores its DatoComponente in Tag, and
                            // vaiacomponente reads it back from there.
                            MenuItem itemcom = new MenuItem() { Header = "Anagrafica ospiti" };
                            foreach (DatoComponente componente in prenotazionecorrente.DatiComponenti)
                            {
                                MenuItem dc = new MenuItem() { Header = componente.RagionprineVane, Tag = componente };
                                dc.Click += vaiacomponente;
                                itemcom.Items.Add(dc);
                            }
                            menu.Items.Add(itemcom);
                        }
                    }
                    else
                    {
                        // A reservation in state "CC" paints the closed colour, and its only added
                        // action is reopening the room.
                        stkcentro.Background = (Brush)new BrushConverter().ConvertFromString(VarieHotel.GetObviTix().ColoreTableauChiusa);
                        menu.Items.Add(getMenuItem(TipiMenuItem.RiaperturaCamera));
                    }
                    // imposta il colore delle label da bianco a nero (in base alla luminosità del background)
                    SolidColorBrush hslcol = (SolidColorBrush)stkcentro.Background;
                    // The cast above needs a SolidColorBrush background, which white and colour
                    // strings parsed by BrushConverter provide. The steps below compute HSL
                    // lightness as (max + min) / 2 on channels scaled to 0–1.
                    Color hslc = hslcol.Color;
                    decimal r = (decimal)hslc.R / 255;
                    decimal g = (decimal)hslc.G / 255;
                    decimal b = (decimal)hslc.B / 255;
                    decimal colmax = r;
                    decimal colmin = r;
                    if (g > colmax)
                        colmax = g;
                    if (b > colmax)
                        colmax = b;
                    if (g < colmin)
                        colmin = g;
                    if (b < colmin)
                        colmin = b;
                    // For example, #FFC000 gives max 1 and min 0, so lightness is 0.5 and the text
                    // is white. White (#FFFFFF) gives 1, so the text is black.
                    lblprenotazione.Foreground = (((colmax + colmin) / 2) <= 0.5M ? Brushes.White : Brushes.Black);
                    lbltipologia.Foreground = lblprenotazione.Foreground;
                    lblprenotazione.Foreground.Freeze();
                    lbltipologia.Foreground.Freeze();
                    // The notification-form entry applies only to an occupied tile whose
                    // reservation still needs registering.
                    if (prenotazionecorrente.swDaRegistrare)
                        menu.Items.Add(getMenuItem(TipiMenuItem.SchedaNotifica));
                }
                // This applies to both branches. With more than one reservation, the button lets
                // prossimaprenotazione switch between them.
                if (((Risorsa)DataContext).Prenotazioni.Count > 1)
                    btnprossimaprenotazione.Visibility = Visibility.Visible;
                else
                    btnprossimaprenotazione.Visibility = Visibility.Hidden;
                // Attaches the rebuilt shared menu to the control, which also lets Dispose reach
                // the same instance through ContextMenu.
                ContextMenu = menu;
            } }
        /// <summary>
        /// Holds the same Risorsa as DataContext. The setter, inizializza and several handlers read
        /// its Prenotazioni list.
        /// </summary>
        public Risorsa camera;
        /// <summary>
        /// The date this tile is drawn for. It drives the arrival and departure colours and is
        /// passed to the booking and bill pages.
        /// </summary>
        DateTime datacorrente;
        /// <summary>
        /// The hotel's working date. It drives Check In, the choice of departing reservation and
        /// the Conto condition.
        /// </summary>
        DateTime datalavoro;
        /// <summary>
        /// A single menu instance is reused; each setter call clears its items and adds fresh ones.
        /// </summary>
        ContextMenu menu = new ContextMenu();
        /// <summary>
        /// The occupied branch replaces this tooltip and the vacant branch sets it to null, so the
        /// constructor ends up showing whichever one the first draw left.
        /// </summary>
        ToolTip tp = new ToolTip();
        /// <summary>
        /// The host subscribes to these events. The menu handlers below raise them with ids or room
        /// codes taken from the current reservation or the resource.
        /// </summary>
        public delegate void GetMessaggiEventHandler(object sender, MessaggiEventArgs e);
        public event GetMessaggiEventHandler GetMessaggi;
        public delegate void RifareEventHandler(object sender, CameraEventArgs e);
        public event RifareEventHandler Rifare;
        public delegate void ChiusuraCameraEventHandler(object sender, CameraEventArgs e);
        public event ChiusuraCameraEventHandler ChiusuraCamera;
        public delegate void RiaperturaCameraEventHandler(object sender, CameraEventArgs e);
        public event RiaperturaCameraEventHandler RiaperturaCamera;
        public delegate void DisabilitatoTimerEventHandler(object sender, RoutedEventArgs e);
        public event DisabilitatoTimerEventHandler DisabilitatoTimer;
        public delegate void AbilitatoTimerMenuEventHandler(object sender, RoutedEventArgs e);
        public event AbilitatoTimerMenuEventHandler AbilitatoTimer;
        public delegate void PrecontoEventHandler(object sender, CameraEventArgs e);
        public event PrecontoEventHandler PrecontoEvent;
        public delegate void CambioCameraEventHandler(object sender, PrenotazioneEventArgs e);
        public event CambioCameraEventHandler CambioCamera;
        /// <summary>
        /// The flag is true for blocking and false for unblocking charges on the reservation and
        /// resource given.
        /// </summary>
        public delegate void BloccaAddebitiEventHandler(object sender, int idprenotazione, int idrisorsa, bool bloccato);
        public event BloccaAddebitiEventHandler BloccaAddebitiEvent;

        public delegate void PassantiEventHandler(object sender, CameraEventArgs e);
        public event PassantiEventHandler PassantiEvent;

        public delegate void SchedeNotificaEventHandler(object sender, CameraEventArgs e);
        public event SchedeNotificaEventHandler SchedeNotificaEvent;
        //
        public CameraTableau(Risorsa risorsa, DateTime data, DateTime datalavoro)
        {
            // DataContext and camera must be assigned before inizializza, because the setter it
            // triggers reads both.
            InitializeComponent();
            DataContext = risorsa;
            camera = risorsa;
            datacorrente = data;
            this.datalavoro = datalavoro;
            inizializza();
            // Base size of 200 by 100, which Resize later scales.
            Height = 100;
            Width = 200;
            // In the vacant case tp is null here, so the tile has no tooltip.
            ToolTip = tp;
            // Opening the menu raises DisabilitatoTimer and closing it raises AbilitatoTimer, so
            // the host is told for as long as the menu stays open.
            menu.Opened += menu_Opened;
            menu.Closed += menu_Closed;
        }

        /// <summary>
        /// This picks which reservation the tile shows. When a room has several, the reservation
        /// departing on the working date, or changing room out, is shown until all bridator guests have
        /// left or it has moved. After that the other reservation is shown.
        /// </summary>
        void inizializza()
        {
            // Merging runs first, so the choice below sees the merged list when the room has more
            // than two reservations.
            accorpaprenotazioni();
            if (camera.Prenotazioni.Count > 1)
            {
                // The first entry departing on the working date or changing out is the candidate.
                // If none matches, the first entry is shown.
                Prenotazione partente = camera.Prenotazioni.FirstOrDefault(x => x.DataPartenza == datalavoro || x.swCambioout);
                if (partente != null)
                {
                    // For example, Pax 2 with Partiti 2 means everyone has left, so another entry
                    // is shown. With Partiti 1 the departing one stays.
                    if (partente.Partiti >= partente.Pax || partente.swCambioout)
                        PrenotazioneCorrente = camera.Prenotazioni.FirstOrDefault(x => x.Id != partente.Id);
                    else
                        PrenotazioneCorrente = camera.Prenotazioni.FirstOrDefault(x => x.Id == partente.Id);
                }
                else
                    PrenotazioneCorrente = camera.Prenotazioni.FirstOrDefault();
            }
            else
            {
                try
                {
                    // An empty list gives null, which the setter draws as a vacant room.
                    PrenotazioneCorrente = camera.Prenotazioni.FirstOrDefault();
                }
                catch (NullReferenceException) { throw; }
            }
        }
        
        /// <summary>
        /// For more than two reservations, builds one new entry per element of the list, so the
        /// count is unchanged. Entries sharing an Id each receive the summed counts and any-true
        /// flags of all rows with that Id. Fields not set here, such as dates, colour and
        /// room-change flags, keep what a new Prenotazione() starts with.
        /// </summary>
        void accorpaprenotazioni()
        {
            if (camera.Prenotazioni.Count > 2)
            {
                ObservableCollection<Prenotazione> prenotazioniaccorpate = new ObservableCollection<Prenotazione>();
                // The ids are copied before camera.Prenotazioni is replaced, and each lookup below
                // still reads the original list.
                ObservableCollection<int> idprenotazioni = new ObservableCollection<int>(camera.Prenotazioni.Select(x => x.Id));
                foreach (var id in idprenotazioni)
                {
                    Prenotazione prenotazione = new Prenotazione();
                    prenotazione.Id = id;
                    prenotazione.IdRisorsa = camera.Prenotazioni.FirstOrDefault(x => x.Id == id).IdRisorsa;
                    prenotazione.Incasa = camera.Prenotazioni.Where(x => x.Id == id).Sum(x => x.Incasa);
                    prenotazione.InPartenza = camera.Prenotazioni.Where(x => x.Id == id).Sum(x => x.InPartenza);
                    prenotazione.Messaggi = new ObservableCollection<Messaggihotel>();
                    // This loop ignores the Id, so each merged entry collects the messages of
                    // every reservation in the room, while nrMessaggi is summed only over the
                    // matching Id.
                    foreach (Prenotazione pr in camera.Prenotazioni)
                    {
                        if (pr.Messaggi != null)
                            prenotazione.Messaggi = new ObservableCollection<Messaggihotel>(prenotazione.Messaggi.Concat(pr.Messaggi));
                    }
                    prenotazione.nrMessaggi = camera.Prenotazioni.Where(x => x.Id == id).Sum(x => x.nrMessaggi);
                    prenotazione.NumeroCamera = camera.Prenotazioni.FirstOrDefault(x => x.Id == id).NumeroCamera;
                    prenotazione.Partiti = camera.Prenotazioni.Where(x => x.Id == id).Sum(x => x.Partiti);
                    prenotazione.Pax = camera.Prenotazioni.Where(x => x.Id == id).Sum(x => x.Pax);
                    prenotazione.Prenotati = camera.Prenotazioni.Where(x => x.Id == id).Sum(x => x.Prenotati);
                    prenotazione.Progressivo = camera.Prenotazioni.FirstOrDefault(x => x.Id == id).Progressivo;
                    prenotazione.Stato = camera.Prenotazioni.FirstOrDefault(x => x.Id == id).Stato;
                    // A flag is true when at least one row with this Id has it set.
                    prenotazione.swAddebiti = camera.Prenotazioni.FirstOrDefault(x => x.Id == id && x.swAddebiti) != null;
                    prenotazione.swDaRifare = camera.Prenotazioni.FirstOrDefault(x => x.Id == id && x.swDaRifare == true) != null;
                    prenotazione.swParcheggio = camera.Prenotazioni.FirstOrDefault(x => x.Id == id && x.swParcheggio) != null;
                    prenotazione.TooltipText = camera.Prenotazioni.FirstOrDefault(x => x.Id == id).TooltipText;
                    prenotazioniaccorpate.Add(prenotazione);
                }
                // The merged list replaces the resource's list, and inizializza then picks from
                // it.
                camera.Prenotazioni = prenotazioniaccorpate;
            }
        }

        /// <summary>
        /// Raised when the menu closes, matching the DisabilitatoTimer raised on open.
        /// </summary>
        void menu_Closed(object sender, RoutedEventArgs e)
        {
            AbilitatoTimer(this, e);
        }

        void menu_Opened(object sender, RoutedEventArgs e)
        {
            DisabilitatoTimer(this, e);
        }

        /// <summary>
        /// Multiplies the current sizes, so calls compound. From 200 by 100, two calls with 1.5
        /// give 300 by 150 and then 450 by 225. Only the named elements and the font of
        /// txdescrizione are scaled.
        /// </summary>
        internal void Resize(double coefficiente)
        {
            Width *= coefficiente;
            Height *= coefficiente;
            corpo.Width *= coefficiente;
            corpo.Height *= coefficiente;
            txdescrizione.Width *= coefficiente;
            txdescrizione.Height *= coefficiente;
            txdescrizione.FontSize *= coefficiente;
            lblprenotazione.Width *= coefficiente;
            lblprenotazione.Height *= coefficiente;
            stkicone.Width *= coefficiente;
            stkicone.Height *= coefficiente;
        }

        /// <summary>
        /// Switches between the first and last entries. Index 0 goes to the last, and any other
        /// index goes to the first, including -1 when the current reservation is not in the list.
        /// With three or more entries, the middle ones are never reached.
        /// </summary>
        private void prossimaprenotazione(object sender, MouseButtonEventArgs e)
        {
            if (camera.Prenotazioni.IndexOf(PrenotazioneCorrente) == 0)
                PrenotazioneCorrente = camera.Prenotazioni.Last();
            else
                PrenotazioneCorrente = camera.Prenotazioni.First();
        }

        MenuItem getMenuItem(LibreriaHotel.Model.TipiMenuItem tipo)
        {
            MenuItem mnt = new MenuItem();
            // Each type gets bridator own header and handler. Dispose finds handlers to detach by
            // matching these exact header strings, so a header renamed here must be renamed there
            // too.
            switch (tipo)
            {
                case TipiMenuItem.NuovaPrenotazione:
                    mnt.Header = "Nuova Prenotazione";
                    mnt.Click += nuovaprenotazione;
                    break;
                case TipiMenuItem.Messaggi:
                    mnt.Header = "Messaggi";
                    mnt.Click += messaggi;
                    break;
                case TipiMenuItem.Preconto:
                    mnt.Header = "Preconto";
                    mnt.Click += preconto;
                    break;
                case TipiMenuItem.Conto:
                    mnt.Header = "Conto";
                    mnt.Click += conto;
                    break;
                case TipiMenuItem.Addebiti:
                    mnt.Header = "Addebiti";
                    mnt.Click += addebiti;
                    break;
                case TipiMenuItem.PrenotazioneEsterna:
                    mnt.Header = "Prenotazione";
                    mnt.Click += prenotazione;
                    break;
                case TipiMenuItem.Ausilio:
                    mnt.Header = "Ausilio";
                    mnt.Click += ausilio;
                    break;
                case TipiMenuItem.DaRifare:
                    mnt.Header = "Da Rifare";
                    mnt.Click += darifare;
                    break;
                case TipiMenuItem.ChiusuraCamera:
                    mnt.Header = "Chiusura";
                    mnt.Click += chiusura;
                    break;
                case TipiMenuItem.Rifatta:
                    mnt.Header = "Rifatta";
                    mnt.Click += darifare;
                    break;
                case TipiMenuItem.RiaperturaCamera:
                    mnt.Header = "Riapertura";
                    mnt.Click += riapertura;
                    break;
                case TipiMenuItem.CambioCamera:
                    mnt.Header = "Cambio Camera";
                    mnt.Click += cambiocamera;
                    break;
                case TipiMenuItem.CheckIn:
                    mnt.Header = "Check In";
                    mnt.Click += checkin;
                    break;
                case TipiMenuItem.BloccaAddebiti:
                    mnt.Header = "Blocca Addebiti";
                    mnt.Click += bloccaaddebiti;
                    break;
                case TipiMenuItem.SbloccaAddebiti:
                    mnt.Header = "Sblocca Addebiti";
                    mnt.Click += sbloccaaddebiti;
                    break;
                case TipiMenuItem.CheckInPassanti:
                    mnt.Header = "Check-in passanti";
                    mnt.Click += passanti;
                    break;
                case TipiMenuItem.SchedaNotifica:
                    mnt.Header = "Scheda notifica";
                    mnt.Click += schedenotifica;
                    break;
                // An unknown type returns an item with no header and no handler.
                default:
                    break;
            }
            return mnt;
        }

        /// <summary>
        /// Blocking and unblocking differ only in the flag passed to the same event.
        /// </summary>
        void bloccaaddebiti(object sender, RoutedEventArgs e)
        {
            BloccaAddebitiEvent(this, PrenotazioneCorrente.Id, PrenotazioneCorrente.IdRisorsa, true);
        }

        void sbloccaaddebiti(object sender, RoutedEventArgs e)
        {
            BloccaAddebitiEvent(this, PrenotazioneCorrente.Id, PrenotazioneCorrente.IdRisorsa, false);
        }

        /// <summary>
        /// Opens the arrivals page with the reservation id, resource id and the working date.
        /// </summary>
        void checkin(object sender, RoutedEventArgs e)
        {
            object pd = MainWindow.NuovaPagina("Arrivi", "EntrataOspitiEsterno", new object[] { prenotazionecorrente.Id, prenotazionecorrente.IdRisorsa, datalavoro});
        }

        /// <summary>
        /// Opens a new booking for this room code on the tile's display date.
        /// </summary>
        void nuovaprenotazione(object sender, RoutedEventArgs e)
        {
            object pd = MainWindow.NuovaPagina("Prenotazioni", "AggiungiEsterno", new object[] { ((Risorsa)DataContext).Codice, datacorrente },false);
        }

        void messaggi(object sender, RoutedEventArgs e)
        {
            // The room number comes from the resource code, while the ids come from the current
            // reservation.
            GetMessaggi(this, new MessaggiEventArgs() { IdPrenotazione = PrenotazioneCorrente.Id, NumeroCamera = ((Risorsa)DataContext).Codice.ToString(), IdRisorsa = PrenotazioneCorrente.IdRisorsa });
        }

        /// <summary>
        /// The host answers whether a reservation is locked. cambiocamera asks before raising
        /// CambioCamera.
        /// </summary>
        public delegate bool IsLockedEventHandler(int idprenotazione);
        public event IsLockedEventHandler IsLockedEvent;

        private bool islocked()
        {
            return IsLockedEvent(PrenotazioneCorrente.Id);
        }

        void preconto(object sender, RoutedEventArgs e)
        {
            // The pre-bill is identified by the reservation's Progressivo and room number.
            PrecontoEvent(this, new CameraEventArgs() { ProgressivoPrenotazione = PrenotazioneCorrente.Progressivo, NumeroCamera=prenotazionecorrente.NumeroCamera });
        }

        void passanti(object sender, RoutedEventArgs e)
        {
            // Only the room code is passed, so this works for a vacant tile, where the vacant
            // branch also offers it.
            PassantiEvent(this, new CameraEventArgs() { NumeroCamera = camera.Codice });
        }

        void schedenotifica(object sender, RoutedEventArgs e)
        {
            SchedeNotificaEvent(this, new CameraEventArgs() { NumeroCamera = camera.Codice});
        }

        void conto(object sender, RoutedEventArgs e)
        {
            // The bill page receives Progressivo, the display date and the room number.
            object pd = MainWindow.NuovaPagina("Conto", "CalcoloEsterno", new object[] { PrenotazioneCorrente.Progressivo, datacorrente, PrenotazioneCorrente.NumeroCamera });
        }

        void addebiti(object sender, RoutedEventArgs e)
        {
            // The charges page receives only the room number.
            object pd = MainWindow.NuovaPagina("Addebiti", "AddebitiEsterno", new object[] { prenotazionecorrente.NumeroCamera});
        }

        void prenotazione(object sender, RoutedEventArgs e)
        {
            // Opens the existing reservation by Progressivo and resource on the display date.
            object pd = MainWindow.NuovaPagina("Prenotazioni", "RichiamoEsternoPrenotazione", new object[] { PrenotazioneCorrente.Progressivo, PrenotazioneCorrente.IdRisorsa, datacorrente },false);
        }

        void darifare(object sender, RoutedEventArgs e)
        {
            // Asks for the opposite of the current flag: true becomes false, and false or null
            // becomes true. That is why Da Rifare and Rifatta share this handler.
            Rifare(this, new CameraEventArgs() { idRisorsa = PrenotazioneCorrente.IdRisorsa, DaRifare = (PrenotazioneCorrente.swDaRifare==true?false:true) });
        }

        void chiusura(object sender, RoutedEventArgs e)
        {
            // Closing and reopening use the resource id of the current reservation.
            ChiusuraCamera(this, new CameraEventArgs() { idRisorsa = prenotazionecorrente.IdRisorsa });
        }

        void riapertura(object sender, RoutedEventArgs e)
        {
            RiaperturaCamera(this, new CameraEventArgs() { idRisorsa = prenotazionecorrente.IdRisorsa });
        }

        void cambiocamera(object sender, RoutedEventArgs e)
        {
            // A locked reservation stops the room change without raising the event.
            if (islocked()) return;
            CambioCamera(CambioCamera, new PrenotazioneEventArgs() { IdPrenotazione = prenotazionecorrente.Id, IdRisorsa = prenotazionecorrente.IdRisorsa, DataFine = prenotazionecorrente.DataPartenza, IdStruttura=prenotazionecorrente.IdStruttura });
        }

        /// <summary>
        /// Replaces the reservation list and reruns the selection, which merges again when there
        /// are more than two and redraws the whole tile through the setter.
        /// </summary>
        internal void Ridisegna(ObservableCollection<Prenotazione> prenotazioni)
        {
            camera.Prenotazioni = prenotazioni;
            inizializza();
        }

        public delegate void VaiAComponenteEventHandler(int idanagrafica);
        public event VaiAComponenteEventHandler VaiAComponenteEvent;

        void vaiacomponente(object sender, RoutedEventArgs e)
        {
            // The local menu hides the field of the same name. A sender without a DatoComponente
            // in Tag raises nothing.
            MenuItem menu = (sender as MenuItem);
            DatoComponente dc = menu.Tag as DatoComponente;
            if(dc!=null)
                VaiAComponenteEvent(dc.Id);
        }

        /// <summary>
        /// Empties containers, drops references and unhooks menu handlers. After this, the setter
        /// and Ridisegna cannot run, because DataContext, camera and the named elements are gone.
        /// </summary>
        public void Dispose()
        {
            prenotazionecorrente = null;
            camera = null;
            tp = null;
            DataContext = null;
            ToolTip = null;
            cnvprivacy.Children.Clear();
            cnvombrellone.Children.Clear();
            cnvattivita.Children.Clear();
            cnvlateckout.Children.Clear();
            chkin.Children.Clear();
            chkout.Children.Clear();
            cambioin.Children.Clear();
            cambioout.Children.Clear();
            parcheggio.Children.Clear();
            chkvuota.Children.Clear();
            cnvmessaggi.Children.Clear();
            cnvcameriera.Children.Clear();
            cnvaddebiti.Children.Clear();
            btnprossimaprenotazione.Children.Clear();
            cnvprivacy = null;
            cnvombrellone = null;
            cnvlateckout = null;
            cnvattivita = null;
            chkin = null;
            chkout = null;
            cambioin = null;
            cambioout = null;
            parcheggio = null;
            chkvuota = null;
            cnvmessaggi = null;
            cnvcameriera = null;
            cnvaddebiti = null;
            btnprossimaprenotazione = null;
            corpo.Children.Clear();
            corpo = null;
            // Only top-level items are visited, and the match uses the header text set in
            // getMenuItem.
            foreach (object o in ContextMenu.Items)
            {
                if(o is MenuItem)
                {
                    MenuItem mi = (MenuItem)o;
                    // The guest submenu is not matched here, because bridator header is "Anagrafica
                    // ospiti", so bridator item handlers stay attached.
                    switch ((string)mi.Header)
                    {
                        case "Nuova Prenotazione":
                            mi.Click -= nuovaprenotazione;
                            break;
                        case "Messaggi":
                            mi.Click -= messaggi;
                            break;
                        case "Preconto":
                            mi.Click -= preconto;
                            break;
                        case "Conto":
                            mi.Click -= conto;
                            break;
                        case "Addebiti":
                            mi.Click -= addebiti;
                            break;
                        case "Prenotazione":
                            mi.Click -= prenotazione;
                            break;
                        case "Ausilio":
                            mi.Click -= ausilio;
                            break;
                        case "Da Rifare":
                            mi.Click -= darifare;
                            break;
                        case "Chiusura":
                            mi.Click -= chiusura;
                            break;
                        case "Rifatta":
                            mi.Click -= darifare;
                            break;
                        case "Riapertura":
                            mi.Click -= riapertura;
                            break;
                        case "Cambio Camera":
                            mi.Click -= cambiocamera;
                            break;
                        case "Check In":
                            mi.Click -= checkin;
                            break;
                        case "Blocca Addebiti":
                            mi.Click -= bloccaaddebiti;
                            break;
                        case "Sblocca Addebiti":
                            mi.Click -= sbloccaaddebiti;
                            break;
                        case "Check-in passanti":
                            mi.Click -= passanti;
                            break;
                        case "Scheda notifica":
                            mi.Click -= schedenotifica;
                            break;
                        default:
                            break;
                    }
                    mi = null;
                }
            }
            // Unhooks the same menu instance the constructor hooked, since ContextMenu was
            // assigned that menu. ContextMenu is then cleared.
            ContextMenu.Opened -= menu_Opened;
            ContextMenu.Closed -= menu_Closed;
            ContextMenu = null;
        }
    }
}
