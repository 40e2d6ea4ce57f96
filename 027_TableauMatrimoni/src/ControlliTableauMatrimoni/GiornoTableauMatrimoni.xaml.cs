/*
 * Builds one day cell of a calendar grid: a header label with a weekday letter and the date, above
 * a vertical stack of booking tiles grouped by accommodation structure. Each tile's colours, font
 * style, text and tooltip come from the booking's status, its contact status and the global
 * InfoGlobali.LicenzaUso value. A private DatoEvento tag on each clickable element carries the id,
 * the date and whether the booking is a real event. Header clicks raise MostraEventoEvent, tile
 * clicks raise VaiaEventoEvent, and double-clicking an empty filler raises NuovoContattoEvent. The
 * host subscribes to these events after construction and can later scale the whole cell with
 * Resize.
 */
using System.Windows.Controls;
using TableauMatrimoni.Model;
using System;
using Libreria;
using System.Windows;
using System.Windows.Media;
using UserControl = System.Windows.Controls.UserControl;
using System.Windows.Input;
using System.Linq;
using System.Collections.Generic;
using System.Collections.ObjectModel;

namespace TableauMatrimoni.ControlliTableauMatrimoni
{
    public partial class GiornoTableauMatrimoni : UserControl
    {
        public delegate void MostraEvento(int id, DateTime data, bool swevento);
        public delegate void NuovoContatto(DateTime data);
        public delegate void VaiaEvento(int id, DateTime data, bool swevento);

        private Prenotazione prenotazionecorrente;
        public Prenotazione PrenotazioneCorrente
        {
            get { return prenotazionecorrente; }
            set
            {
                prenotazionecorrente = value;
            }
        }

        private DateTime datacorrente;
        public Risorsa camera;

        /// <summary>
        /// Empty default handlers let the cell raise its events even when the host has not
        /// subscribed.
        /// </summary>
        public event MostraEvento MostraEventoEvent = ((e, p, x) => { });
        public event VaiaEvento VaiaEventoEvent = ((e, p, x) => { });
        public event NuovoContatto NuovoContattoEvent = ((e) => { });
        private ContextMenu menu = new ContextMenu();
        private ToolTip tp = new ToolTip();
        public GiornoTableauMatrimoni(ObservableCollection<Prenotazione> eventi, DateTime data,
                                        List<StrutturaRicettiva> listaStrutture, int? tipovisual=1)
        {
            // Passing null explicitly skips the default parameter value, so it is mapped back to
            // layout 1 here.
            if (tipovisual == null)
                tipovisual = 1;
            InitializeComponent();
            datacorrente = data;
            var giorno = String.Empty;
            // Tuesday and Wednesday both become "M ". For example, a Sunday gives a header like "D
            // 07/01/2024", which is then painted red.
            switch (data.DayOfWeek)
            {
                case DayOfWeek.Sunday:
                    giorno = "D ";
                    break;
                case DayOfWeek.Monday:
                    giorno = "L ";
                    break;
                case DayOfWeek.Tuesday:
                    giorno = "M ";
                    break;
                case DayOfWeek.Wednesday:
                    giorno = "M ";
                    break;
                case DayOfWeek.Thursday:
                    giorno = "G ";
                    break;
                case DayOfWeek.Friday:
                    giorno = "V ";
                    break;
                case DayOfWeek.Saturday:
                    giorno = "S ";
                    break;
                default:
                    break;
            }
            // The header tag carries only the date; its Id stays 0 and swEvento stays false. A
            // header click therefore raises MostraEventoEvent(0, date, false).
            txdescrizione.Tag = new DatoEvento() { Data = data };
            txdescrizione.Content = giorno + data.ToString("dd/MM/yyyy");
            if (data.DayOfWeek == DayOfWeek.Sunday)
                txdescrizione.Foreground = Brushes.Red;
            txdescrizione.MouseLeftButtonUp += Lb_MouseLeftButtonUp;
            // Structure Id 2 starts from light blue and every other structure starts from light
            // green. The size is reset to 200x150 on each pass, so with an empty structure list
            // the cell keeps its default size.
            foreach (var item in listaStrutture)
            {
                var colore = Brushes.LightGreen;
                if (item.Id == 2)
                    colore = Brushes.LightBlue;

                this.Height = 150;
                this.Width = 200;

                // With no bookings, one transparent 125-high filler is added per structure. These
                // fillers are the only elements that react to a double-click, which starts a new
                // contact for this date.
                if (eventi.Count() == 0)//aggiugno un bottonelo filler per coprire gli spazi quando ci sono piu sale
                {
                    var bt = new Button();
                    bt.MouseDoubleClick += Button_MouseDoubleClick;
                    bt.Background = Brushes.Transparent;
                    bt.Height = 125;
                    stkEventi.Children.Add(bt);

                }
                foreach (var ev in eventi.Where(x => x.IdStruttura == item.Id))
                {
                    var bottoneEvento
                        = new BottoneEvento();
                    // The divisor is the day's total booking count, not the count for this
                    // structure, and integer division applies. For example, 3 bookings give each
                    // tile 125 / 3 = 41.
                    bottoneEvento.Height = 125 / eventi.Count;
                    var i = eventi.FirstOrDefault(
                        x => x.IdStruttura == item.Id);
                    if (i != null)
                    {
                        bottoneEvento.Foreground = Brushes.Black;
                        bottoneEvento.FontWeight = FontWeights.Normal;
                        bottoneEvento.FontStyle = FontStyles.Normal;
                        bottoneEvento.TipoOrario = ev.TipoOrario;
                        if (tipovisual == 1)
                            bottoneEvento.FontSize = 15;
                        else
                            bottoneEvento.FontSize = 13;


                        bottoneEvento.Cassato = false;

                        // When a contact status is present, its colour, bold, italic and strike
                        // flags drive the styling, and Stato is ignored. Only without a contact
                        // status do "CA" (strikethrough) and "CC" on a booking with IdEvento (red
                        // background) apply.
                        if (ev.StatoContatto != null)
                        {
                            if (ev.StatoContatto != null && ev.StatoContatto.Colore != null &&
                                !String.IsNullOrEmpty(ev.StatoContatto.Colore.Descrizione))
                                bottoneEvento.Foreground = (SolidColorBrush)new BrushConverter().ConvertFromString(ev.StatoContatto.Colore.Descrizione);
                            if (ev.StatoContatto != null && ev.StatoContatto.swBold)
                                bottoneEvento.FontWeight = FontWeights.Bold;
                            if (ev.StatoContatto != null && ev.StatoContatto.swItalic)
                                bottoneEvento.FontStyle = FontStyles.Italic;
                            if (ev.StatoContatto != null && ev.StatoContatto.swStriked)
                                bottoneEvento.Cassato = true;
                        }
                        else
                        {
                            switch (ev.Stato)
                            {
                                case "CA":
                                    bottoneEvento.Cassato = true;
                                    break;
                                case "CC":
                                    if (ev.IdEvento != null)
                                        colore = Brushes.Red;
                                    break;
                            }
                        }

                        // Background priority, from lowest to highest: the structure colour
                        // (possibly red from "CC"), then the contact status BackColor, then light
                        // pink under the licence and MATRIMONIO rule, then lime green for IdEvento
                        // -1. Each later assignment overwrites the earlier ones.
                        bottoneEvento.Background = colore;
                        if (ev.StatoContatto != null && ev.StatoContatto.BackColor != null &&
                            !String.IsNullOrEmpty(ev.StatoContatto.BackColor.Descrizione))
                            bottoneEvento.Background = (SolidColorBrush)new BrushConverter().ConvertFromString(ev.StatoContatto.BackColor.Descrizione);
                        else
                            bottoneEvento.Background = colore;
                        if ((InfoGlobali.LicenzaUso == "933")
                                && (ev.TipoEvento == "MATRIMONIO" &&
                                   (ev.StatoContatto == null ||
                                   (ev.StatoContatto != null && ev.StatoContatto.Codice != "3"))))
                            bottoneEvento.Background = Brushes.LightPink;


                        if (ev.IdEvento == -1)
                            bottoneEvento.Background = Brushes.LimeGreen;


                        // txt first builds the tooltip text and is then reused as the tile's
                        // visible text, so the tooltip holds only the part built in this switch.
                        var txt = new System.Text.StringBuilder();

                        // Layout 1 describes the booking by event type and structure, with an
                        // "Opz. " prefix under one licence value. Layout 2 uses the two referents
                        // instead. Any other layout sets no tooltip and starts with empty text.
                        switch (tipovisual)
                        {
                            case 1:
                                if (InfoGlobali.LicenzaUso == "862" && ev.IdEvento == null &&
                                ev.StatoContatto != null && ev.StatoContatto.Codice == "1")
                                    txt.Append("Opz. ");
                                txt.Append(ev.TipoEvento + " ");
                                txt.Append(item.Descrizione);
                                bottoneEvento.ToolTip = txt.ToString();
                                if (!String.IsNullOrEmpty(ev.DescrizioneSala))
                                    bottoneEvento.ToolTip = bottoneEvento.ToolTip + (" SALA : " + ev.DescrizioneSala + "");
                                break;
                            case 2:
                                txt.Append(ev.TipoEvento + " ");
                                txt.Append(ev.Referente1 + " " + ev.Referente2);
                                bottoneEvento.ToolTip = txt.ToString();
                                if (!String.IsNullOrEmpty(ev.DescrizioneSala))
                                    bottoneEvento.ToolTip = (bottoneEvento.ToolTip + (" SALA : " + ev.DescrizioneSala + ""));
                                break;
                            default:
                                break;
                        }

                        // For IdEvento -1 the visible text restarts from the booking description,
                        // while the tooltip built above keeps the type-based text.
                        if (ev.IdEvento == -1) txt = new System.Text.StringBuilder(ev.Descrizione);
                        if (!String.IsNullOrEmpty(ev.AltreInfo))
                        {
                            // The tooltip history is added only when the tooltip is already a
                            // string. In the default layout the tooltip is null and stays null.
                            string str = bottoneEvento.ToolTip as string;
                            if (str != null)
                            {
                                str += Environment.NewLine + "Storico stati contatto:";
                                str += Environment.NewLine + ev.AltreInfo;
                            }
                            bottoneEvento.ToolTip = str;
                        }
                        if (ev.StatoContatto != null)
                            txt.AppendLine("(" + ev.StatoContatto.Descrizione + ")");
                        if (ev.DataRinvio != null)
                        {
                            txt.Append(" Rinviato ");
                            // Without an origin event the text reads "Rinviato al <date>"; with
                            // one it reads "Rinviato dal <date>".
                            if (ev.IdEventoOrigine == null)
                                txt.Append(" al ");
                            else
                                txt.Append(" dal ");
                            txt.Append(ev.DataRinvio.Value.ToString("dd/MM/yyyy"));
                        }
                        // A lifted comparison with a null DataScadenzaOpzione is false, so only a
                        // past, non-null deadline counts as expired, and that also turns the text
                        // red. A future deadline is shown with its date, and a null deadline adds
                        // nothing.
                        if (ev.DataScadenzaOpzione < DateTime.Now)
                        {
                            txt.AppendLine("OPZIONE SCADUTA");
                            bottoneEvento.Foreground = Brushes.Red;
                        }
                        else if (ev.DataScadenzaOpzione != null)
                        {
                            txt.AppendLine("Scad. opz. " + ev.DataScadenzaOpzione.Value.ToString("dd/MM/yyyy"));
                        }

                        if (ev.IdEvento != null && ev.Stato == "CC")
                            txt.AppendLine(" CONCLUSO");
                        bottoneEvento.Content = txt.ToString();
                        // swEvento is true only for a booking with a non-null IdEvento other than
                        // -1. Tile clicks pass it on through VaiaEventoEvent.
                        var te = new DatoEvento() { Id = ev.Id, Data = data, swEvento = ev.IdEvento != null && ev.IdEvento != -1 };
                        bottoneEvento.Tag = te;
                        bottoneEvento.OnClick += B_OnClick1;
                    }

                    stkEventi.Children.Add(bottoneEvento);
                }

            }

        }

        private void Button_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            NuovoContattoEvent(datacorrente);
        }

        private void B_OnClick1(object sender)
        {
            // Reads the DatoEvento placed on the tile during construction. A sender of another
            // type, or a tile without a tag, raises nothing.
            var b = sender as BottoneEvento;
            if (b == null) return;
            var te = b.Tag as DatoEvento;
            if (te != null)
                VaiaEventoEvent(te.Id, te.Data, te.swEvento);
        }
        private void Lb_MouseLeftButtonUp1(object sender, MouseButtonEventArgs e)
        {
        }

        private void Lb_Click(object sender, RoutedEventArgs e)
        {
        }

        /// <summary>
        /// Private click payload attached as Tag to the header label and to each booking tile.
        /// </summary>
        private class DatoEvento
        {
            public int Id { get; set; }
            public DateTime Data { get; set; }
            public Boolean swEvento { get; set; }
        }


        private void Lb_MouseLeftButtonUp(object sender, MouseButtonEventArgs e)
        {
            // Only the header label is wired to this handler, so the tag is the date-only
            // DatoEvento set in the constructor.
            var l = sender as Label;
            DatoEvento te;
            if (l == null)
                return;
            te = l.Tag as DatoEvento;
            if (te != null)
                MostraEventoEvent(te.Id, te.Data, te.swEvento);
        }

        /// <summary>
        /// Scales the cell, bridator grid, the booking panel and header by the same factor; e.g. 1.5
        /// turns 200x150 into 300x225. Only children of type Controlli.Button are resized.
        /// </summary>
        internal void Resize(double coefficiente)
        {
            // Each call multiplies the current sizes, so the factors compound. Calling Resize(1.5)
            // twice scales the cell by 2.25.
            this.Width = this.Width * coefficiente;
            this.Height = this.Height * coefficiente;

            this.corpo.Width = this.corpo.Width * coefficiente;
            this.corpo.Height = this.corpo.Height * coefficiente;
            this.stkEventi.Height = this.stkEventi.Height * coefficiente;
            foreach (var ev in stkEventi.Children)
            {
                // Children of other types, including the BottoneEvento tiles and the plain filler
                // buttons, keep their height, although the stack that holds them is scaled.
                if (ev is Controlli.Button)
                {
                    var ec = ev as Controlli.Button;
                    ec.Height = ec.Height * coefficiente;
                }
            }
            this.txdescrizione.Width = this.txdescrizione.Width * coefficiente;
            this.txdescrizione.Height = this.txdescrizione.Height * coefficiente;
            this.txdescrizione.FontSize = this.txdescrizione.FontSize * coefficiente;
        }
    }
}
