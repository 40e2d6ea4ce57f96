/*
 * Builds the on-screen tile for one Puntiaddebito and works in one of two modes. When the point
 * has a type (TipiPuntiAddebiti), it shows an icon sized in grid units and adds a context menu,
 * with both chosen from the point's state and flags. When it has no type, it shows only a text
 * label, with font, style, colour and rotation taken from the point and the control sized to the
 * measured text. Clicking a menu entry raises OperazioneMenuEvent with this tile and the operation
 * stored in the entry's Tag. Holding the left button while moving starts a drag that carries the
 * control itself.
 */
using System;
using System.IO;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows.Documents;
using System.Windows.Input;
using System.Windows.Media;
using System.Windows.Media.Imaging;
using TableauRisorse.Model;
using TableauRisorse.VVModel;

namespace TableauRisorse
{
    /// <summary>
    /// Logica di interazione per UCOggetto.xaml
    /// </summary>
    public partial class UCOggetto : UserControl
    {
        public delegate void OperazioneMenu(UCOggetto sender, TipoOperazione operazione);
        /// <summary>
        /// Starting the event with an empty delegate means raising it needs no null check, even
        /// when nobody has subscribed.
        /// </summary>
        public event OperazioneMenu OperazioneMenuEvent = new OperazioneMenu(delegate (UCOggetto e, TipoOperazione o) { });
        string cartellaimmagini = "\\\\" + Libreria.InfoGlobali.NomeServer + "\\" + Libreria.InfoGlobali.NomeCartellaCondivisa + "\\Immagini";
        internal ImageSource immaginedefault;
        DateTime dataodierna = new DateTime();
        DateTime datalavoro = new DateTime();

        public Puntiaddebito pda { get; set; }
        /// <summary>
        /// Larghezza and Altezza are set only in the typed-icon branch; for a text label they stay
        /// 0.
        /// </summary>
        public int Larghezza { get; set; }
        public int Altezza { get; set; }
        /// <summary>
        /// Sizes are in grid units: the tile is dimensionecolonna times the type's horizontal span
        /// wide and dimensioneriga times bridator vertical span tall.
        /// </summary>
        public UCOggetto(DateTime dataodierna, DateTime datalavoro, int dimensionecolonna, int dimensioneriga, Puntiaddebito pda)
        {
            InitializeComponent();
            this.dataodierna = dataodierna;
            this.datalavoro = datalavoro;
            this.HorizontalAlignment = HorizontalAlignment.Left;
            this.VerticalAlignment = VerticalAlignment.Top;
            Libreria.Varie.RiposizionaDirectory();
            System.Drawing.Bitmap bitmap;
            // The default image goes from the embedded icon resource to a GDI HBITMAP and then to
            // a WPF BitmapSource. If that fails, the fallback only fills the local bitmap, so
            // immaginedefault keeps its null value.
            try
            {
                bitmap = Properties.Resources.ombrellone.ToBitmap();
                var handle = bitmap.GetHbitmap();
                immaginedefault =
                            System.Windows.Interop.Imaging.CreateBitmapSourceFromHBitmap(
                                handle, IntPtr.Zero, Int32Rect.Empty, BitmapSizeOptions.FromEmptyOptions());

            }
            catch (Exception)
            {
                using (var memory = new MemoryStream())
                {
                    BitmapEncoder encoder = new BmpBitmapEncoder();
                    encoder.Frames.Add(BitmapFrame.Create(Libreria.Varie.CaricaImmagine("richiesta.ico")));
                    encoder.Save(memory);
                    bitmap = new System.Drawing.Bitmap(memory);

                }



            }
            this.pda = pda;
            if (pda.TipiPuntiAddebiti != null)
            {
                GrigliaImmagine.ContextMenu = new ContextMenu();
                // Both type dimensions are nullable and read with .Value, so a type missing either
                // one throws here. Example: dimensionecolonna 30 with a horizontal span of 2 gives
                // a width of 60.
                Larghezza = dimensionecolonna * pda.TipiPuntiAddebiti.DimensioneOrizzontale.Value;
                Altezza = dimensioneriga * pda.TipiPuntiAddebiti.DimensioneVerticale.Value;
                this.Width = Larghezza;
                this.Height =  Altezza;
                this.HorizontalAlignment = HorizontalAlignment.Left;
                this.VerticalAlignment = VerticalAlignment.Top;

                if (!string.IsNullOrEmpty(pda.TestoTooltip))
                    this.ToolTip = pda.TestoTooltip;
                // Each state picks bridator own icon and builds bridator own set of menu entries; a state
                // not listed gets neither.
                switch (pda.Stato)
                {
                    case StatoOggetto.Occupato:
                        // The three checks below run in order, and a later match overrides an
                        // earlier one; all of them compare the icon name in lower case.
                        string iconaoccupato = pda.TipiPuntiAddebiti.IconaOccupato;
                        if(pda.swArrivo == true && pda.swCartaAddebito == true && pda.NumeroCarte == 0)
                        {
                            // Example: an arriving point with card charging and no cards, whose
                            // icon contains ombrelloneoccupato, becomes ombrellonearrivo.png. The
                            // next check then no longer matches that name, so the arrival icon
                            // stays.
                            if (iconaoccupato.ToLower().Contains("ombrelloneoccupato"))
                                iconaoccupato = "ombrellonearrivo.png";
                            else if (iconaoccupato.ToLower().Contains("lettinooccupato"))
                                iconaoccupato = "lettinoarrivo.png";
                        }
                        // Without the arrival flag, an umbrella icon (occupied or partly occupied)
                        // turns into the freed icon here. Icons whose names contain
                        // lettinooccupato are left as they are.
                        if (pda.swCartaAddebito == true && pda.NumeroCarte == 0)
                        {
                            if (iconaoccupato.ToLower().Contains("ombrelloneparzialmenteoccupato") ||
                            iconaoccupato.ToLower().Contains("ombrelloneoccupato"))
                                iconaoccupato = "ombrelloneliberato.png";
                        }
                        // On departure, when cards have been issued but none is still active, the
                        // freed umbrella icon is used whatever the point's type is.
                        if (pda.swPartenza == true && pda.swCartaAddebito == true && pda.NumeroCarte != 0 && pda.NumeroCarteAttive == 0)
                        {
                            iconaoccupato = "ombrelloneliberato.png";
                        }

                        img.Source = ImageManager.Manager.GetImage(iconaoccupato);
                        // A description that contains "pax:" in any letter case gets only the
                        // Prenota entry; every other occupied point gets the full menu.
                        if (!string.IsNullOrEmpty(pda.Descrizione) && pda.Descrizione.ToLower().Contains("pax:"))
                        {
                            GrigliaImmagine.ContextMenu.Items.Add(CreaRigoPopup(TipoOperazione.Prenota));
                        }
                        else
                        {
                            // CheckIn comes first in the menu and appears only when all four
                            // conditions hold: arrival, card charging, no cards, and the check-in
                            // flag.
                            if (pda.swArrivo == true && pda.swCartaAddebito == true && pda.NumeroCarte == 0
                                && pda.swCheckIn == true)
                                GrigliaImmagine.ContextMenu.Items.Add(CreaRigoPopup(TipoOperazione.CheckIn));
                            GrigliaImmagine.ContextMenu.Items.Add(CreaRigoPopup(TipoOperazione.Modifica));
                            GrigliaImmagine.ContextMenu.Items.Add(CreaRigoPopup(TipoOperazione.Cancella));
                            GrigliaImmagine.ContextMenu.Items.Add(CreaRigoPopup(TipoOperazione.Conto));
                            if (pda.swCartaAddebito == true)
                                GrigliaImmagine.ContextMenu.Items.Add(CreaRigoPopup(TipoOperazione.Carte));
                            GrigliaImmagine.ContextMenu.Items.Add(CreaRigoPopup(TipoOperazione.Componenti));
                        }
                        break;
                    case StatoOggetto.Libero:

                        img.Source = ImageManager.Manager.GetImage(pda.TipiPuntiAddebiti.IconaLibero);
                        // DateTime equality compares the full value, time included, so Occupa
                        // appears only when both dates match exactly and card charging is on.
                        // Prenota is always offered on a free point.
                        if (dataodierna == datalavoro && pda.swCartaAddebito == true)
                            GrigliaImmagine.ContextMenu.Items.Add(CreaRigoPopup(TipoOperazione.Occupa));
                        GrigliaImmagine.ContextMenu.Items.Add(CreaRigoPopup(TipoOperazione.Prenota));
                        break;
                    case StatoOggetto.ParzialmenteOccupato:
                        img.Source = ImageManager.Manager.GetImage(pda.TipiPuntiAddebiti.IconaParzialmenteOccupato);
                        if (dataodierna == datalavoro && pda.swCartaAddebito == true)
                            GrigliaImmagine.ContextMenu.Items.Add(CreaRigoPopup(TipoOperazione.Occupa));
                        if (pda.swArrivo == true && pda.swCartaAddebito == true && pda.NumeroCarte == 0
                            && pda.swCheckIn == true)
                            GrigliaImmagine.ContextMenu.Items.Add(CreaRigoPopup(TipoOperazione.CheckIn));
                        GrigliaImmagine.ContextMenu.Items.Add(CreaRigoPopup(TipoOperazione.Prenota));
                        GrigliaImmagine.ContextMenu.Items.Add(CreaRigoPopup(TipoOperazione.Modifica));
                        GrigliaImmagine.ContextMenu.Items.Add(CreaRigoPopup(TipoOperazione.Cancella));
                        GrigliaImmagine.ContextMenu.Items.Add(CreaRigoPopup(TipoOperazione.Conto));
                        break;
                }

                // The group applies scale, rotation, translation and skew in that order. Scale 1
                // and skew 0 leave the tile unchanged, so the effect is a 90-degree rotation
                // followed by a shift along X.
                if (pda.Orientamento == "V")
                {
                    ScaleTransform stranfond = new ScaleTransform();
                    stranfond.ScaleY = 1;
                    stranfond.ScaleX = 1;
                    RotateTransform rtranfort = new RotateTransform();
                    rtranfort.Angle = 90;
                    TranslateTransform ttranfors = new TranslateTransform();
                    ttranfors.X = 12;
                    ttranfors.X = 15;
                    SkewTransform sktranfor = new SkewTransform();
                    sktranfor.AngleX = 0;
                    sktranfor.AngleY = 0;
                    TransformGroup tranformgroup = new TransformGroup();
                    tranformgroup.Children.Add(stranfond);
                    tranformgroup.Children.Add(rtranfort);
                    tranformgroup.Children.Add(ttranfors);
                    tranformgroup.Children.Add(sktranfor);
                    this.RenderTransform = tranformgroup;
                }

                etichetta.Text = pda.Codice;
                // Only this licence value switches the code label to white text.
                if (Libreria.InfoGlobali.LicenzaUso == "335")
                    etichetta.Foreground = Brushes.White;
                // In icon mode the text block is hidden; the text branch below hides the icon grid
                // instead, so only one of the two is ever shown.
                tb.Visibility = Visibility.Collapsed;
            }
            else
            {
                tb.Text = pda.Descrizione;
                tb.HorizontalAlignment = HorizontalAlignment.Left;
                tb.VerticalAlignment = VerticalAlignment.Top;
                tb.FontFamily = new FontFamily(pda.Font);
                tb.FontSize = pda.DimensioneFont;
                if (pda.swGrassetto == true)
                    tb.FontWeight = FontWeights.Bold;
                if (pda.swCorsivo == true)
                    tb.FontStyle = FontStyles.Italic;
                if (pda.swSottolineato == true)
                {
                    tb.TextDecorations = new TextDecorationCollection();
                    tb.TextDecorations.Add(TextDecorations.Underline);
                }
                // The same transform group is used as for vertical tiles, except that the angle
                // comes from Rotazione; 0 leaves the label unrotated.
                if (pda.Rotazione != 0)
                {
                    ScaleTransform stranfond = new ScaleTransform();
                    stranfond.ScaleY = 1;
                    stranfond.ScaleX = 1;
                    RotateTransform rtranfort = new RotateTransform();
                    rtranfort.Angle = pda.Rotazione;
                    TranslateTransform ttranfors = new TranslateTransform();
                    ttranfors.X = 12;
                    ttranfors.X = 15;
                    SkewTransform sktranfor = new SkewTransform();
                    sktranfor.AngleX = 0;
                    sktranfor.AngleY = 0;
                    TransformGroup tranformgroup = new TransformGroup();
                    tranformgroup.Children.Add(stranfond);
                    tranformgroup.Children.Add(rtranfort);
                    tranformgroup.Children.Add(ttranfors);
                    tranformgroup.Children.Add(sktranfor);
                    this.RenderTransform = tranformgroup;
                }

                // The GDI TextRenderer measures the text, and that size becomes the control size,
                // so the label fits bridator text without any padding.
                System.Drawing.Size misuragrezzatesto = System.Windows.Forms.TextRenderer.MeasureText(
                    pda.Descrizione, new System.Drawing.Font(pda.Font, (float)tb.FontSize));

                this.Width = misuragrezzatesto.Width;
                this.Height = misuragrezzatesto.Height;
                tb.Width = this.Width;
                // The layout pass runs after the width is fixed and before the height is set from
                // the measured size.
                tb.UpdateLayout();
                tb.Height = this.Height;

                // Colore is parsed as a brush string, for example "Red" or "#FF0000", and the cast
                // assumes the result is a solid colour brush.
                if (pda.Colore != null)
                {
                    BrushConverter bc = new BrushConverter();
                    SolidColorBrush brush = (SolidColorBrush)bc.ConvertFromString(pda.Colore);
                    tb.Foreground = brush;
                }
                GrigliaImmagine.Visibility = Visibility.Collapsed;
            }
            // Drag handlers are attached in both modes, so text labels can be dragged as well as
            // icons.
            this.MouseMove += UCOggetto_MouseMove;
            this.DragEnter += UCOggetto_DragEnter;
        }

        /// <summary>
        /// Replaces the menu built by the constructor, so the entries and click handlers built
        /// there stop being used on this tile.
        /// </summary>
        internal void SetPopupMenu(ContextMenu contextMenu)
        {
            GrigliaImmagine.ContextMenu = contextMenu;
        }

        #region Evento DragAndDrop

        private void UCOggetto_DragEnter(object sender, DragEventArgs e)
        {
            // Any drag entering the tile is marked as a copy, whatever data it carries.
            e.Effects = DragDropEffects.Copy;
        }

        private void UCOggetto_MouseMove(object sender, MouseEventArgs e)
        {
            if (e.LeftButton == MouseButtonState.Pressed)
            {
                // The payload is the control itself under the key "Object". A drop target can read
                // the tile and its pda from it.
                DataObject data = new DataObject();
                data.SetData("Object", this);
                DragDrop.DoDragDrop(this, data, DragDropEffects.Move);
            }
        }
        #endregion

        /// <summary>
        /// The operation goes into the entry's Tag so that Rigopopup_Click can read it back. An
        /// operation missing from this switch still gets an entry, but with no header.
        /// </summary>
        private MenuItem CreaRigoPopup(TipoOperazione operazione)
        {
            MenuItem menuitem = new MenuItem();
            menuitem.Tag = operazione;
            switch (operazione)
            {
                case TipoOperazione.Occupa:
                    menuitem.Header = "Occupa";
                    break;
                case TipoOperazione.Prenota:
                    menuitem.Header = "Prenota";
                    break;
                case TipoOperazione.CheckIn:
                    menuitem.Header = "CheckIn";
                    break;
                case TipoOperazione.Modifica:
                    menuitem.Header = "Modifica";
                    break;
                case TipoOperazione.Cancella:
                    menuitem.Header = "Cancella";
                    break;
                case TipoOperazione.Conto:
                    menuitem.Header = "Conto";
                    break;
                case TipoOperazione.Carte:
                    menuitem.Header = "Gestione carte";
                    break;
                case TipoOperazione.Componenti:
                    menuitem.Header = "Componenti";
                    break;
            }

            menuitem.Click += Rigopopup_Click;
            return menuitem;
        }

        private void Rigopopup_Click(object sender, RoutedEventArgs e)
        {
            MenuItem menuitem = sender as MenuItem;
            // Raises the event with this tile as sender, so subscribers can reach the clicked
            // point through its pda property.
            OperazioneMenuEvent(this, (TipoOperazione)menuitem.Tag);
        }


    }
}
