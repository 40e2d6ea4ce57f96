/*
 * Shows one room of the current property (model.SalaCorrente) in one of three views: a positioned
 * grid of charge points and decorative objects (Griglia), a list of packages (StackRisorse) when
 * the room has no vertical grid size, or a monthly planning (StackPlanning) when
 * TipoVisualizzazione is not 1. The view model passed to the constructor is the DataContext. Most
 * handlers call one or more model methods and then rebuild the visible view from scratch through
 * DisegnaSala or DisegnaPlanning. Drag and drop on Griglia goes through Griglia_Sposta. DragOver
 * only moves an item, while Drop also stores its cell, and model.nuovoOggetto carries a newly
 * dragged item from one event to the next. Cell sizes are kept in fields and recomputed from the
 * grid's actual size before each use.
 */
using Libreria;
using TableauRisorse.Model;
using TableauRisorse.VVModel;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media.Imaging;

namespace TableauRisorse
{
    /// <summary>
    /// Logica di interazione per UCTableauRisorse.xaml
    /// </summary>
    public partial class UCTableauRisorse : UserControl
    {
        /// <summary>
        /// View model read by every handler; it is assigned only by the constructor that receives
        /// it.
        /// </summary>
        TableauRisorseVVM model = null;
        /// <summary>
        /// UNC folder path of the form \\server\share\Immagini\, built once from InfoGlobali when
        /// the control is created.
        /// </summary>
        string cartellaimmagini = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\Immagini\\";

        /// <summary>
        /// Starting values only; colonne and righe are overwritten from the room's grid dimensions
        /// before every use.
        /// </summary>
        int colonne = 40;
        int righe = 30;
        /// <summary>
        /// Pixel size of one grid cell, by integer division of the grid's actual size. For example,
        /// 1000 px wide over 40 columns gives 25 px per column.
        /// </summary>
        int dimensionecolonna = 0;
        int dimensioneriga = 0;
        /// <summary>
        /// Replaced with a new menu on every right click in the bookings list.
        /// </summary>
        ContextMenu contextmenu = new ContextMenu();

        public UCTableauRisorse()
        {
            InitializeComponent();
        }
        public UCTableauRisorse(TableauRisorseVVM model)
        {
            InitializeComponent();

            this.model = model;

            this.DataContext = model;

            // Called after DataContext is set, so the control already refers to the model when its
            // size is applied.
            InfoPage.ImpostaDimensioniSchermo(this);

        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Clears any package filter before loading, so DisegnaRisorse shows every package the
            // first time the control is loaded.
            model.PdaFiltro = null;

            model.CaricaDati();

            DisegnaSala();
        }

        /// <summary>
        /// Rebuilds the package list. The header comes first, then one UCOggettoPacchetto for each
        /// charge point still in use on DataLavoro (DataFineUtilizzo null or on or after that
        /// date). When PdaFiltro is set, only the charge point with its Id is shown. Each control
        /// gets its own collection holding only the bookings of its charge point.
        /// </summary>
        internal void DisegnaRisorse()
        {
            StackRisorse.Children.Clear();
            StackRisorse.Children.Add(new UCTestataPacchetto());
            var listpda = model.SalaCorrente.ListaPuntiAddebito.OrderBy(x => x.Codice).ThenBy(x => x.Descrizione);
            // With this licence, codes are ordered by length and then by text. Codes "10", "2" and
            // "3" then come out as "2", "3", "10" instead of "10", "2", "3", and Descrizione no
            // longer breaks ties.
            if (InfoGlobali.LicenzaUso == "787") listpda = model.SalaCorrente.ListaPuntiAddebito.OrderBy(z => z.Codice.Length).ThenBy(z => z.Codice);
            foreach (var x in listpda.Where(x => x.DataFineUtilizzo == null || x.DataFineUtilizzo >= model.DataLavoro))
            {
                if (model.PdaFiltro == null || x.Id == model.PdaFiltro.Id)
                {
                    var uop = new UCOggettoPacchetto(x, model.PdaFiltro, new ObservableCollection<Prenotazionirisorse>(model.ListaPrenotazioni.Where(y => y.IdPuntiAddebito == x.Id)));
                    // The controls are recreated on every redraw, so each new one is subscribed
                    // here.
                    uop.OperazioneMenuEvent += new UCOggettoPacchetto.OperazioneMenu(Uop_OperazioneMenuEvent);
                    StackRisorse.Children.Add(uop);
                }
            }
        }

        /// <summary>
        /// Rebuilds the monthly planning. The header row is a UCOggettoRisorsa for a placeholder
        /// charge point with Id 0 and no filter or bookings, followed by one row per charge point.
        /// A type filter that is null or has Id 0 shows every type. Unlike DisegnaRisorse, no
        /// end-of-use date is checked.
        /// </summary>
        internal void DisegnaPlanning()
        {
            StackPlanning.Children.Clear();
            StackIntestazionePlanning.Children.Clear();
            var uorzero = new UCOggettoRisorsa(new Puntiaddebito() { Id = 0 }, null, null, model.MeseCorrente, model.AnnoCorrente);
            StackIntestazionePlanning.Children.Add(uorzero);
            foreach (var x in model.SalaCorrente.ListaPuntiAddebito.OrderBy(x => x.Codice).ThenBy(x => x.Descrizione))
            {
                if (model.TipoPdaFiltro == null || model.TipoPdaFiltro.Id == 0 || x.IdTipiPuntiAddebito == model.TipoPdaFiltro.Id)
                {
                    var uor = new UCOggettoRisorsa(x, model.TipoPdaFiltro, new ObservableCollection<Prenotazionirisorse>(model.ListaPrenotazioni.Where(y => y.IdPuntiAddebito == x.Id)), model.MeseCorrente, model.AnnoCorrente);
                    uor.OperazioneMenuEvent += new UCOggettoRisorsa.OperazioneMenu(Uor_OperazioneMenuEvent);
                    StackPlanning.Children.Add(uor);
                }
            }
            // Ties the scroll area to the control's Height less 90 px; a Height of 900 gives 810
            // px of planning.
            ScrollPlanning.Height = this.Height - 90;
        }

        /// <summary>
        /// Main redraw, chosen by the room's vertical grid size and the view type. It does nothing
        /// when no room is selected.
        /// </summary>
        internal void DisegnaSala()
        {
            if(model.SalaCorrente == null) return;
            // A null or zero vertical size means the room has no grid layout, and the else branch
            // shows the package list instead.
            if (!FunzioniNumeriche.IsNullOrZero(model.SalaCorrente.DimensioneVerticaleGriglia))
            {
                // A view type of 1 is the daily floor grid. Any other value is the monthly
                // planning view, which loads bridator own bookings.
                if(model.TipoVisualizzazione == 1)
                {
                    GrigliaToolbar1.Visibility = Visibility.Visible;
                    GrigliaToolbar2.Visibility = Visibility.Collapsed;
                    btnImpostazioni.Visibility = Visibility.Visible;


                    GrigliaRisorse.Visibility = Visibility.Collapsed;
                    GrigliaPlanning.Visibility = Visibility.Collapsed;
                    Griglia.Visibility = Visibility.Visible;
                }
                else
                {
                    GrigliaToolbar1.Visibility = Visibility.Collapsed;
                    GrigliaToolbar2.Visibility = Visibility.Visible;
                    btnImpostazioni.Visibility = Visibility.Collapsed;

                    GrigliaRisorse.Visibility = Visibility.Collapsed;
                    GrigliaPlanning.Visibility = Visibility.Visible;
                    Griglia.Visibility = Visibility.Collapsed;

                    // This branch does not return, so after the planning is drawn execution
                    // continues below and also rebuilds the collapsed Griglia.
                    model.CaricaPrenotazioniPlanning();

                    DisegnaPlanning();
                }
            }
            else
            {
                if (model.TipoVisualizzazione == 1)
                {
                    GrigliaToolbar1.Visibility = Visibility.Visible;
                    GrigliaToolbar2.Visibility = Visibility.Collapsed;
                }
                else
                {
                    GrigliaToolbar1.Visibility = Visibility.Collapsed;
                    GrigliaToolbar2.Visibility = Visibility.Visible;
                }

                    // In the package list the settings button is hidden in both view types.
                    btnImpostazioni.Visibility = Visibility.Collapsed;

                GrigliaRisorse.Visibility = Visibility.Visible;
                GrigliaPlanning.Visibility = Visibility.Collapsed;
                Griglia.Visibility = Visibility.Collapsed;

                model.CaricaPrenotazioni();

                DisegnaRisorse();
                // Stops here so the grid-drawing code below is skipped for rooms without a grid.
                return;
            }
            // The grid is emptied and every button and object is added again, so nothing from an
            // earlier redraw remains.
            Griglia.Children.Clear();
            // The card and search buttons appear only in the daily view of a room that charges by
            // card.
            if(model.TipoVisualizzazione == 1 && model.SalaCorrente.swCartaAddebito == true)
            {

                Controlli.Button BottoneCarta = new Controlli.Button();
                BottoneCarta.Height = 40;
                BottoneCarta.VerticalAlignment = System.Windows.VerticalAlignment.Top;
                BottoneCarta.HorizontalAlignment = System.Windows.HorizontalAlignment.Left;
                BottoneCarta.ToolTip = "Selezione carta";
                BottoneCarta.Click += new RoutedEventHandler(Bottonecarta_Click);


                System.Windows.Controls.Image imgcarta = new System.Windows.Controls.Image();
                imgcarta.Source = new BitmapImage(new Uri("./immagini/carta.png", UriKind.Relative));
                BottoneCarta.Content = imgcarta;

                Griglia.Children.Add(BottoneCarta);

                // bottone CERCA

                Controlli.Button Bottonericerca = new Controlli.Button();
                Bottonericerca.Height = 40;
                Bottonericerca.VerticalAlignment = System.Windows.VerticalAlignment.Top;
                Bottonericerca.HorizontalAlignment = System.Windows.HorizontalAlignment.Left;
                Bottonericerca.ToolTip = "Cerca nominativo";
                Bottonericerca.Click += new RoutedEventHandler(Bottonericerca_Click);


                System.Windows.Controls.Image imgcerca = new System.Windows.Controls.Image();
                imgcerca.Source = new BitmapImage(new Uri("./immagini/trova.png", UriKind.Relative));
                Bottonericerca.Content = imgcerca;
                // Shifts the search button 40 px to the right so it does not sit on the card
                // button, which uses the same top-left alignment.
                Bottonericerca.Margin = new Thickness(40, 0, 0, 0);

                Griglia.Children.Add(Bottonericerca);
            }

                // Only the vertical size was checked above, so the horizontal size must also be
                // set; Value on a null nullable throws InvalidOperationException.
                colonne = model.SalaCorrente.DimensioneOrizzontaleGriglia.Value;
            righe = model.SalaCorrente.DimensioneVerticaleGriglia.Value;

            // If the grid has not been laid out yet, ActualWidth is 0 and both cell sizes come out
            // as 0, so every object is drawn at the top-left corner.
            dimensionecolonna = (int)Griglia.ActualWidth / colonne;
            dimensioneriga = (int)Griglia.ActualHeight / righe;

            // Decorative objects come from parameter table "OBJTBL" and are filtered to this room.
            // Each one is copied into a Puntiaddebito so UCOggetto can draw it like a charge
            // point, keeping the object's own Id.
            ObservableCollection<OggettiTableau> oggetti = TabellaParametri.LetturaTabella<OggettiTableau>("OBJTBL", new OggettiTableau());
            var oggettisala = oggetti.Where(x => x.IdRisorse == model.SalaCorrente.Id);
            foreach (OggettiTableau x in oggettisala)
            {
                Puntiaddebito pdaoggetto = new Puntiaddebito();
                pdaoggetto.Id = x.Id;
                pdaoggetto.IdRisorse = model.SalaCorrente.Id;
                pdaoggetto.Descrizione = x.Descrizione;
                pdaoggetto.Font = x.Font;
                pdaoggetto.DimensioneFont = x.DimensioneFont;
                pdaoggetto.swGrassetto = x.swGrassetto;
                pdaoggetto.swCorsivo = x.swCorsivo;
                pdaoggetto.swSottolineato = x.swSottolineato;
                pdaoggetto.Rotazione = x.Rotazione;
                pdaoggetto.Colore = x.Colore;

                pdaoggetto.PosizioneOrizzontale = x.PosizioneOrizzontale;
                pdaoggetto.PosizioneVerticale = x.PosizioneVerticale;


                // Positions are 1-based cell numbers, and both must be set for Value to succeed.
                int posorizzontale = pdaoggetto.PosizioneOrizzontale.Value;
                int posverticale = pdaoggetto.PosizioneVerticale.Value;

                pdaoggetto.swCartaAddebito = model.SalaCorrente.swCartaAddebito;
                // crea l'oggetto
                UCOggetto uco = new UCOggetto(model.DatiGeneraliHotel.DataLavoro, model.DataLavoro, dimensionecolonna, dimensioneriga, pdaoggetto);
                // Converts the 1-based cell to a top-left margin. Column 3 with 25 px cells gives
                // a left margin of 50.
                uco.Margin = new Thickness(dimensionecolonna * (posorizzontale - 1), dimensioneriga * (posverticale - 1), 0, 0);


                // Decorative objects get the double-click handler but no operation menu; charge
                // points below get the menu but no double-click.
                uco.MouseDoubleClick += new MouseButtonEventHandler(Uco_MouseDoubleClick);


                Griglia.Children.Add(uco);
            }

            // CERCARE GLI OGGETTI E PACCHETTI SULLA GRIGLIA
            foreach (Puntiaddebito x in model.SalaCorrente.ListaPuntiAddebito.Where(x => x.PosizioneOrizzontale != null))
            {
                int posorizzontale = x.PosizioneOrizzontale.Value;
                int posverticale = x.PosizioneVerticale.Value;
                x.swCartaAddebito = model.SalaCorrente.swCartaAddebito;
                // The check-in flag is reset on every redraw and set only for arrivals when the
                // shown date equals the hotel's working date.
                x.swCheckIn = false;
                if (x.swArrivo && (model.DataLavoro == model.DatiGeneraliHotel.DataLavoro)) x.swCheckIn = true;
                UCOggetto uco = new UCOggetto(model.DatiGeneraliHotel.DataLavoro, model.DataLavoro, dimensionecolonna, dimensioneriga, x);
                uco.Margin = new Thickness(dimensionecolonna * (posorizzontale - 1), dimensioneriga * (posverticale - 1), 0, 0);
                uco.OperazioneMenuEvent += new UCOggetto.OperazioneMenu(Uco_OperazioneMenuEvent);
                Griglia.Children.Add(uco);
            }
        }

        private void Bottonecarta_Click(object sender, RoutedEventArgs e)
        {
            model.CercaCarta();
        }


        private void Bottonericerca_Click(object sender, RoutedEventArgs e)
        {
            model.CercaPrenotazione();
            return;
        }

        /// <summary>
        /// Maps each menu operation of a grid object to a model call. Prenota and Occupa differ
        /// only in the second argument to Aggiungi, and Conto, Carte and Componenti all go through
        /// Modifica with their own operation. Any operation, including one not listed, ends with a
        /// reload and a full redraw.
        /// </summary>
        private void Uco_OperazioneMenuEvent(UCOggetto sender, TipoOperazione operazione)
        {
            UCOggetto uco = (UCOggetto)sender;
            switch (operazione)
            {
                case TipoOperazione.Prenota:
                    model.Aggiungi(uco.pda);
                    break;
                case TipoOperazione.Occupa:
                    model.Aggiungi(uco.pda, true);
                    break;
                case TipoOperazione.CheckIn:
                    model.CheckIn(uco.pda);
                    break;
                case TipoOperazione.Modifica:
                    model.Modifica(uco.pda, TipoOperazione.Modifica);
                    break;
                case TipoOperazione.Cancella:
                    model.Cancella(uco.pda, TipoOperazione.Cancella);
                    break;
                case TipoOperazione.Conto:
                    model.Modifica(uco.pda, TipoOperazione.Conto);
                    break;
                case TipoOperazione.Carte:
                    model.Modifica(uco.pda, TipoOperazione.Carte);
                    break;
                case TipoOperazione.Componenti:
                    model.Modifica(uco.pda, TipoOperazione.Componenti);
                    break;
            }
            model.CaricaDati();
            DisegnaSala();
        }

        /// <summary>
        /// Only Prenota reloads data here. Filtra and AnnullaFiltro change the filter and redraw
        /// from the data already loaded.
        /// </summary>
        private void Uop_OperazioneMenuEvent(UCOggettoPacchetto sender, TipoOperazione operazione)
        {
            UCOggettoPacchetto uop = (UCOggettoPacchetto)sender;
            switch (operazione)
            {
                case TipoOperazione.Prenota:
                    model.Aggiungi(uop.pda);
                    model.CaricaDati();
                    break;
                case TipoOperazione.Filtra:
                    model.Filtra(uop.pda);
                    break;
                case TipoOperazione.AnnullaFiltro:
                    model.Filtra(null);
                    break;
            }
            DisegnaSala();
        }

        /// <summary>
        /// Occupa, Prenota and Modifica all go to Aggiungi with the operation itself. Only the
        /// planning is redrawn, even when no case matched.
        /// </summary>
        private void Uor_OperazioneMenuEvent(UCOggettoRisorsa sender, TipoOperazione operazione)
        {
            UCOggettoRisorsa uop = (UCOggettoRisorsa)sender;
            switch (operazione)
            {
                case TipoOperazione.Occupa:
                case TipoOperazione.Prenota:
                case TipoOperazione.Modifica:
                    model.Aggiungi(uop.pda, operazione);
                    model.CaricaDati();
                    break;
            }
            DisegnaPlanning();
        }

        private void Uco_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // A double click acts only in layout-editing mode, which is when the bin is visible.
            // The object is removed from the grid after bridator text is shown.
            if (model.VisibilitaCestino != Visibility.Visible) return;
            model.VediTesto((sender as UCOggetto).pda);
            Griglia.Children.Remove((sender as UCOggetto));
        }

        private void cmbStrutturaRicettiva_LostFocus(object sender, RoutedEventArgs e)
        {
            // Reloads the room list and redraws only when the selected property actually changed,
            // so simply leaving the combo does nothing.
            if (model.StrutturaCorrente != model.StrutturaCombo)
            {
                model.StrutturaCorrente = model.StrutturaCombo;
                model.CaricaSale();
                DisegnaSala();
            }
        }

        /// <summary>
        /// These focus-loss and click handlers all reload through CaricaDati and then redraw with
        /// the current filters.
        /// </summary>
        private void ComboRicerca_LostFocus(object sender, RoutedEventArgs e)
        {
            model.CaricaDati();
            DisegnaSala();
        }

        private void btnImpostazioni_Click(object sender, RoutedEventArgs e)
        {
            model.CaricaImpostazioni();
        }

        private void Griglia_Drop(object sender, DragEventArgs e)
        {
            // Saves the cell. Clearing nuovoOggetto afterwards makes the next drag of a new charge
            // point create a fresh control.
            Griglia_Sposta(sender, e, true);
            model.nuovoOggetto = null;
        }

        /// <summary>
        /// Shared by DragOver (swregistra false, move only) and Drop (swregistra true, move and
        /// save). It acts only while the bin is visible, which is the layout-editing mode.
        /// </summary>
        private void Griglia_Sposta(object sender, DragEventArgs e, bool swregistra)
        {
            if (model.VisibilitaCestino != Visibility.Visible) return;
            colonne = model.SalaCorrente.DimensioneOrizzontaleGriglia.Value;
            righe = model.SalaCorrente.DimensioneVerticaleGriglia.Value;

            dimensionecolonna = (int)Griglia.ActualWidth / colonne;
            dimensioneriga = (int)Griglia.ActualHeight / righe;

            // Footprint of the charge point type in cells. Orientation "V" swaps the two sides, so
            // a 2 by 1 type becomes 1 wide and 2 high.
            int w = 1;
            int h = 1;

            Puntiaddebito pda = null;
            if (e.Data.GetData("Object") is Puntiaddebito)
            {
                pda = e.Data.GetData("Object") as Puntiaddebito;
                if (pda.TipiPuntiAddebiti != null)
                {
                    w = pda.TipiPuntiAddebiti.DimensioneOrizzontale.Value;
                    h = pda.TipiPuntiAddebiti.DimensioneVerticale.Value;

                    if (pda.Orientamento == "V")
                    {
                        h = pda.TipiPuntiAddebiti.DimensioneOrizzontale.Value;
                        w = pda.TipiPuntiAddebiti.DimensioneVerticale.Value;
                    }
                }
            }

            UCOggetto uco = null;
            var localizzazione = e.GetPosition(Griglia);
            // Rounds the pointer position up to a 1-based cell number. With 25 px cells, X = 60
            // gives 2, raised to 3 because 50 < 60; X = 50 stays 2, and X = 0 gives 0.
            int col = (int)(localizzazione.X / dimensionecolonna);
            // verifico con la divisione
            if (col * dimensionecolonna < localizzazione.X) col++;

            int row = (int)(localizzazione.Y / dimensioneriga);

            if (row * dimensioneriga < localizzazione.Y) row++;

            // The drag data under "Object" is either a new Puntiaddebito from the settings list or
            // a UCOggetto that is already on the grid.
            if (e.Data.GetData("Object") is Puntiaddebito)
            {
                // The first DragOver of a new charge point creates bridator UCOggetto once. Later
                // DragOver events and the final Drop reuse the same instance through nuovoOggetto,
                // so the item is not added again on every mouse move.
                if (model.nuovoOggetto == null)
                {
                    pda.Orientamento = model.OrientamentoCorrente;
                    pda.swCartaAddebito = model.SalaCorrente.swCartaAddebito;

                    uco = new UCOggetto(model.DatiGeneraliHotel.DataLavoro, model.DataLavoro, dimensionecolonna, dimensioneriga, pda);
                    if(pda.TipiPuntiAddebiti == null)uco.MouseDoubleClick += new MouseButtonEventHandler(Uco_MouseDoubleClick);
                    Griglia.Children.Add(uco);

                    // Takes the dropped charge point out of the settings list once its control
                    // exists on the grid.
                    if (model.ListaPuntiImpostazioni.IndexOf(pda) >= 0)
                        model.ListaPuntiImpostazioni.Remove(pda);

                    model.nuovoOggetto = uco;
                }
                else uco = model.nuovoOggetto;
            }
            else
            {
                // For a move, the dragged data is matched to the grid child by reference.
                foreach (var child in Griglia.Children)
                {
                    if (child == e.Data.GetData("Object"))
                    {
                        uco = child as UCOggetto;
                        break;
                    }
                }
            }

            if (uco != null)
            {
                // The margin follows the pointer on every DragOver, but the position is written to
                // the charge point and stored only on Drop.
                uco.Margin = new Thickness(dimensionecolonna * (col - 1), dimensioneriga * (row - 1), 0, 0);
                if (swregistra)
                {
                    if (uco.pda != null)
                    {
                        uco.pda.PosizioneOrizzontale = (short)col;
                        uco.pda.PosizioneVerticale = (short)row;
                        // IdRisorse 0 means the charge point is not yet assigned to a room, so it
                        // takes the current room.
                        if (uco.pda != null && uco.pda.IdRisorse == 0) uco.pda.IdRisorse = model.SalaCorrente.Id;
                        model.AggiornaPosizione(uco.pda);
                    }

                }
            }
            return;
        }

        private void CancellaOggetto_Drop(object sender, DragEventArgs e)
        {
            // A drop on the bin ends any pending new-object drag. A dragged grid object has its
            // stored position cleared and is removed from the grid.
            model.nuovoOggetto = null;
            if (e.Data.GetData("Object") is UCOggetto)
            {
                UCOggetto uco = e.Data.GetData("Object") as UCOggetto;
                if (uco.pda != null)
                {
                    model.CancellaPosizione(uco.pda);
                }
                Griglia.Children.Remove(uco);
            }
        }

        private void UserControl_Unloaded(object sender, RoutedEventArgs e)
        {
            // Closes the settings window when the control leaves the visual tree.
            model.ChiudiFinestraImpostazioni();
        }
        /// <summary>
        /// This puts the current charge point back at bridator stored cell, recomputing the cell sizes
        /// from the grid's current size.
        /// </summary>
        internal void RimettiOggetto()
        {
            colonne = model.SalaCorrente.DimensioneOrizzontaleGriglia.Value;
            righe = model.SalaCorrente.DimensioneVerticaleGriglia.Value;

            dimensionecolonna = (int)Griglia.ActualWidth / colonne;
            dimensioneriga = (int)Griglia.ActualHeight / righe;

            // Requires PdaCorrente to have both positions set; its margin uses the same 1-based
            // cell formula as DisegnaSala.
            var x = model.PdaCorrente.PosizioneOrizzontale.Value;
            var y = model.PdaCorrente.PosizioneVerticale.Value;

            UCOggetto uco = new UCOggetto(model.DatiGeneraliHotel.DataLavoro, model.DataLavoro, dimensionecolonna, dimensioneriga, model.PdaCorrente);
            uco.Margin = new Thickness(dimensionecolonna * (x - 1), dimensioneriga * (y - 1), 0, 0);
            uco.MouseDoubleClick += new MouseButtonEventHandler(Uco_MouseDoubleClick);
            Griglia.Children.Add(uco);
        }

        private void txtData_LostFocus(object sender, RoutedEventArgs e)
        {
            model.CaricaDati();
            DisegnaSala();
        }

        private void PastoLunch_Click(object sender, RoutedEventArgs e)
        {
            // Lunch and dinner exclude each other. Checking one sets Pasto to "L" or "D" and
            // unchecks the other, and unchecking it clears Pasto.
            if (model.PastoLunch)
            {
                model.Pasto = "L";
                model.PastoDinner = false;
            }
            else model.Pasto = null; ;
            model.CaricaDati();
            DisegnaSala();
        }

        private void PastoDinner_Click(object sender, RoutedEventArgs e)
        {
            if (model.PastoDinner)
            {
                model.Pasto = "D";
                model.PastoLunch = false;
            }
            else model.Pasto = null;
            model.CaricaDati();
            DisegnaSala();
        }

        private void txtDalle_LostFocus(object sender, RoutedEventArgs e)
        {
            model.CaricaDati();
            DisegnaSala();
        }

        private void txtAlle_LostFocus(object sender, RoutedEventArgs e)
        {
            model.CaricaDati();
            DisegnaSala();
        }

        private void swCaricaOspiti_Click(object sender, RoutedEventArgs e)
        {
            model.CaricaDati();
            DisegnaSala();
        }

        private void listViewElencoRisorse_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // Ignored when no row is selected; otherwise the selected booking is opened for
            // editing.
            if (listViewElencoRisorse.SelectedItem == null) return;
            Prenotazionirisorse row = listViewElencoRisorse.SelectedItem as Prenotazionirisorse;
            model.ModificaPrenotazione(row);

        }

        /// <summary>
        /// Builds a new three-item menu for the selected booking on each right click. The menu
        /// items store the booking Id in Tag, but their handlers read the list's SelectedItem
        /// instead.
        /// </summary>
        private void listViewElencoRisorse_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            Prenotazionirisorse row = listViewElencoRisorse.SelectedItem as Prenotazionirisorse;
            if (row == null) return;

            contextmenu = new ContextMenu();

            MenuItem menumodifica = new MenuItem();
            menumodifica.Header = "Modifica";
            menumodifica.Tag = row.Id;
            menumodifica.Click += new RoutedEventHandler(modifica_Click);

            contextmenu.Items.Add(menumodifica);

            MenuItem menuaddebiti = new MenuItem();
            menuaddebiti.Header = "Addebiti";
            menuaddebiti.Tag = row.Id;
            menuaddebiti.Click += new RoutedEventHandler(Addebiti_Click);

            contextmenu.Items.Add(menuaddebiti);

            MenuItem menuconto = new MenuItem();
            menuconto.Header = "Conto";
            menuconto.Tag = row.Id;
            menuconto.Click += new RoutedEventHandler(conto_Click);

            contextmenu.Items.Add(menuconto);



            listViewElencoRisorse.ContextMenu = contextmenu;



        }
        private void Addebiti_Click(object sender, RoutedEventArgs e)
        {
            Prenotazionirisorse row = listViewElencoRisorse.SelectedItem as Prenotazionirisorse;
            model.AggiungiAddebiti(row);
        }

        private void modifica_Click(object sender, RoutedEventArgs e)
        {
            Prenotazionirisorse row = listViewElencoRisorse.SelectedItem as Prenotazionirisorse;
            model.ModificaPrenotazione(row);
        }

        private void conto_Click(object sender, RoutedEventArgs e)
        {
            Prenotazionirisorse row = listViewElencoRisorse.SelectedItem as Prenotazionirisorse;
            model.ContoPrenotazione(row);
        }

        private void btnConfermatavoli_Click(object sender, RoutedEventArgs e)
        {
            // Table confirmation needs a meal to be chosen first.
            if (String.IsNullOrEmpty(model.Pasto)) return;
            model.ConfermaTavoli();
        }

        private void btnCambiaVisualizzazione_Click(object sender, RoutedEventArgs e)
        {
            // Toggles between views 1 and 2, and any other value becomes 1. Entering the planning
            // starts it at the month and year of DataLavoro.
            if (model.TipoVisualizzazione == 1) model.TipoVisualizzazione = 2;
            else model.TipoVisualizzazione = 1;

            if(model.TipoVisualizzazione == 2)
            {
                model.MeseCorrente = model.DataLavoro.Month;
                model.AnnoCorrente = model.DataLavoro.Year;
            }

            DisegnaSala();
        }

        private void cmbTipoPdaFiltro_LostFocus(object sender, RoutedEventArgs e)
        {
            // A type filter change only redraws the planning from the bookings already loaded.
            DisegnaPlanning();
        }

        private void cmbMese_LostFocus(object sender, RoutedEventArgs e)
        {
            // A month change reloads both the general data and the planning bookings before
            // redrawing.
            model.CaricaDati();
            model.CaricaPrenotazioniPlanning();
            DisegnaPlanning();
        }

        private void btnCarta_Click(object sender, RoutedEventArgs e)
        {
            model.CercaCarta();
        }

        private void Griglia_DragOver(object sender, DragEventArgs e)
        {
            // Moves the dragged item with the pointer without saving its cell.
            Griglia_Sposta(sender, e, false);

        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            // The print buttons only call the model and do not redraw.
            model.Stampa();
        }

        private void btnStampaGiornaliera_Click(object sender, RoutedEventArgs e)
        {
            model.StampaGiornaliera();
        }
    }
}
