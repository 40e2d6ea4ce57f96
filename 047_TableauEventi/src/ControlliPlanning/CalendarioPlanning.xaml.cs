/*
 * Draws a booking planning grid with one row per hall in model.ListaSale and one column per day
 * for model.GiorniPlanning days starting at model.DataInizio, with month and day header strips
 * above it. A column is as wide as the text "00" in the model's font size plus
 * model.larghezzacolonnaplanning, and a row is as tall as that text plus 5. ridisegnaPlanning
 * clears the three panels and rebuilds them in order: day backgrounds and row lines, then booking
 * bars, then the headers month by month. A redraw happens on construction, when DataInizio is set,
 * and when the model raises OnAggiornatoPlanning.
 */
using Main;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;
using System.Windows.Shapes;
using TableauEventi.Model;
using TableauEventi.VVModel;

namespace TableauEventi.ControlliPlanning
{
    /// <summary>
    /// Lógica de interacción para CalendarioPlanning.xaml
    /// </summary>
    public partial class CalendarioPlanning : UserControl
    {
        private Line mirinoH;
        private Line mirinoV;
        /// <summary>
        /// Shared view model that supplies the start date, day count, halls, bookings and font
        /// size, and also stores the computed row height.
        /// </summary>
        private PlanningEventiVVM model;
        public ScaleTransform scaletrasf { get; set; }
        private DateTime datainizio;
        /// <summary>
        /// The drawing code reads model.DataInizio, not this field, so setting this property stores
        /// the value and triggers a full redraw from the model's date.
        /// </summary>
        public DateTime DataInizio
        {
            get { return datainizio; }
            set { datainizio = value; ridisegnaPlanning(); }
        }
        private double mouseposx;
        /// <summary>
        /// Pixel width of one day column, shared by the rectangles, the booking bars and the header
        /// labels so that they line up.
        /// </summary>
        private double larghezzapercoefficiente;
        public double LarghezzaCoefficiente
        {
            get { return larghezzapercoefficiente; }
        }
        /// <summary>
        /// Measures the text again on every read instead of returning model.AltezzaPerCoefficiente,
        /// although both come from the same formula.
        /// </summary>
        public double AltezzaCoefficiente
        {
            get
            {
                return calcolaaltezzapercoefficiente();
            }
        }


        public CalendarioPlanning(PlanningEventiVVM model)
        {
            InitializeComponent();
            this.model = model;
            model.OnAggiornatoPlanning += Model_OnAggiornatoPlanning;

            // This must run before the first redraw because CaricaCalendarioSale reads
            // larghezzapercoefficiente and model.AltezzaPerCoefficiente before ridisegnaPlanning
            // recalculates the width.
            impostacoefficienti();
            ridisegnaPlanning();
        }

        private void Model_OnAggiornatoPlanning()
        {
            ridisegnaPlanning();
        }

        public CalendarioPlanning()
        {
            InitializeComponent();
        }
        #region Mirino
        private void disabilitamirino()
        {
            stkVisualizzazione.Children.Remove(mirinoH);
            stkVisualizzazione.Children.Remove(mirinoV);
            mirinoH = null;
            mirinoV = null;
        }
        #endregion
        private void CalendarioPlanning_ScrolllateraleChanged(object sender, EventArgs e)
        {

        }
        /// <summary>
        /// Lets the host recalculate the sizes after changing the font or the column width. It does
        /// not redraw by itself.
        /// </summary>
        public void ImpostaCoefficienti()
        {
            impostacoefficienti();
        }
        private void impostacoefficienti()
        {
            calcoladimensionefont();
            // The row height is stored on the model, and the drawing methods read it from there.
            model.AltezzaPerCoefficiente = calcolaaltezzapercoefficiente();
            larghezzapercoefficiente = calcolalarghezzapercoefficiente();
        }
        private void model_DataInizioChanged(object sender, EventArgs e)
        {
            DataInizio = model.DataInizio;
        }
        private void ridisegnaPlanning()
        {
            // All three panels are emptied because every element, including the booking bars, is
            // rebuilt from scratch.
            stkGiorno.Children.Clear();
            stkMese.Children.Clear();
            stkVisualizzazione.Children.Clear();
            CaricaCalendarioSale();
            CaricaPrenotazioni();
            // This width is recalculated only after the day rectangles were sized, so those
            // rectangles use the value from the previous calculation.
            larghezzapercoefficiente = calcolalarghezzapercoefficiente();
            double widthlabel;
            int giornimancantiprimomese = 0;
            // This count includes the start day. For example, a start on 20 March gives 31 - 20 +
            // 1 = 12 days.
            giornimancantiprimomese = DateTime.DaysInMonth(model.DataInizio.Year, model.DataInizio.Month) - model.DataInizio.Day + 1;
            widthlabel = (giornimancantiprimomese) * larghezzapercoefficiente;
            aggiungidescrizionigiorni(giornimancantiprimomese, model.DataInizio);
            stkMese.Children.Add(crealabel(model.DataInizio.Year, model.DataInizio.Month, widthlabel));

            // Goes through the following months until the planning length is covered; the last
            // month may be cut short. If the span ends inside the first month this can be
            // negative, so no more months are added, but the first month still gets bridator full
            // header.
            int giornirimanenti = model.GiorniPlanning - giornimancantiprimomese;
            int mese = model.DataInizio.Month;
            int anno = model.DataInizio.Year;
            // Example: with GiorniPlanning 40 and a start on 20 March, the first header covers 12
            // days and 28 remain; April has 30 days, which is more than 28, so it gets a 28-day
            // label and the loop ends.
            while (giornirimanenti > 0)
            {
                mese++;
                if (mese > 12)
                {
                    mese = 1;
                    anno++;
                }
                int giorniaddmese = DateTime.DaysInMonth(anno, mese);
                // The test is strictly greater. A month that exactly fills the remainder takes the
                // else branch, which brings the remainder to 0 and ends the loop.
                if (giorniaddmese > giornirimanenti)
                {
                    widthlabel = giornirimanenti * larghezzapercoefficiente;
                    aggiungidescrizionigiorni(giornirimanenti, new DateTime(anno, mese, 1));
                    giornirimanenti = 0;
                }
                else
                {
                    widthlabel = giorniaddmese * larghezzapercoefficiente;
                    giornirimanenti = giornirimanenti - giorniaddmese;
                    aggiungidescrizionigiorni(giorniaddmese, new DateTime(anno, mese, 1));
                }
                // The month strip's height is set only inside the loop, so it is not set here when
                // the planning ends within the first month.
                stkMese.Height = model.AltezzaPerCoefficiente;
                stkMese.Children.Add(crealabel(anno, mese, widthlabel));
            }
        }

        private void CaricaPrenotazioni()
        {
            // Bookings are reloaded from the model on every redraw instead of being kept between
            // redraws.
            model.ListaPrenotazioni = model.GetPrenotazioni();
            foreach (Prenotazione prenotazione in model.ListaPrenotazioni)
            {
                // Bookings for halls that are not in ListaSale are skipped, since they have no
                // row.
                if (model.ListaSale.FirstOrDefault(x => x.Id == prenotazione.IdSala) != null)
                {
                    disegnaprenotazione(prenotazione);
                }
            }
        }
        /// <summary>
        /// Draws a booking as a red bar: bridator row is the hall's position in ListaSale, and bridator
        /// columns run from the start day to the end day inclusive.
        /// </summary>
        private void disegnaprenotazione(Prenotazione prenotazione)
        {
            Grid grid = new Grid();
            Border bd = new Border();
            bd.BorderThickness = new Thickness(1);
            bd.BorderBrush = Brushes.Black;
            grid.Children.Add(bd);
            grid.Background = Brushes.Red;
            grid.HorizontalAlignment = HorizontalAlignment.Left;
            grid.VerticalAlignment = VerticalAlignment.Top;
            grid.Height = this.AltezzaCoefficiente;
            grid.ContextMenu = new ContextMenu();
            grid.ToolTip = prenotazione.Descrizione;
            MenuItem ti = new MenuItem()
            { Header = "Vai alla prenotazione", Tag = prenotazione };
            ti.Click += Ti_Click;
            grid.ContextMenu.Items.Add(ti);
            Risorsa ris = model.ListaSale.FirstOrDefault(x => x.Id == prenotazione.IdSala);
            // When the hall is not found, the bar built above is dropped without being added to
            // the panel.
            if (ris == null) return;
            int pos = model.ListaSale.IndexOf(ris);

            // The row offset is the hall's index times the row height; for example, the third hall
            // (index 2) starts at 2 × height.
            double margintop = pos * model.AltezzaPerCoefficiente;

            // This works out to the number of days since the planning start times the column
            // width: a booking starting on DataInizio gets 0, one starting 3 days later gets 3 ×
            // width. TimeSpan.Days counts whole days only, and an earlier start gives a negative
            // margin.
            double megamarginleft = ((prenotazione.DataInizio.Subtract(model.DataInizio).Days + 1) * larghezzapercoefficiente) - larghezzapercoefficiente;
            grid.Margin = new Thickness(megamarginleft, margintop, 0, 0);
            // The width includes both end days, so a one-day booking is one column wide and a
            // booking from the 20th to the 22nd is three columns wide.
            grid.Width = ((prenotazione.DataFine.Subtract(prenotazione.DataInizio).Days + 1) * LarghezzaCoefficiente);
            stkVisualizzazione.Children.Add(grid);
        }

        private void Ti_Click(object sender, RoutedEventArgs e)
        {
            MenuItem m = sender as MenuItem;
            if (m != null)
            {
                Prenotazione p = m.Tag as Prenotazione;
                if (p != null)
                {
                    // Opens the Prenotazioni page with the booking id, hall id and start date. The
                    // return value is not used.
                    object o = MainWindow.NuovaPagina("Prenotazioni", "RichiamoEsternoPrenotazioneEvento", new object[] { p.Id, p.IdSala,p.DataInizio });
                }
            }

        }

        private void TraduciPosizioneMouse(Point mousepos, out double riga, out double colonna)
        {
            riga = 0;
            colonna = 0;
        }
        private void CaricaCalendarioSale()
        {
            // Separators are collected and added after all the rectangles and lines, so as later
            // children they are drawn on top of them.
            List<Rectangle> Separatori = new List<Rectangle>();
            int i = 0;
            for (i = 0; i < model.GiorniPlanning; i++)
            {
                DateTime dateTime = model.DataInizio.AddDays(i);
                bool addseparatore = false;
                // A separator follows the last day of each month, drawing a month boundary across
                // all rows.
                if (dateTime.Day == DateTime.DaysInMonth(dateTime.Year, dateTime.Month)) addseparatore = true;
                Rectangle rect = new Rectangle();

                rect.Width = larghezzapercoefficiente;
                // Each day rectangle spans every hall row.
                rect.Height = model.AltezzaPerCoefficiente * model.ListaSale.Count;
                dateTime = model.DataInizio.AddDays(i);
                switch (dateTime.DayOfWeek)
                {
                    case DayOfWeek.Saturday:
                        rect.Fill = Brushes.LightBlue;
                        break;
                    case DayOfWeek.Sunday:
                        rect.Fill = Brushes.LightSalmon;
                        break;
                    default:
                        rect.Fill = Brushes.White;
                        break;
                }
                // Columns are placed by their left margin, which relies on the left alignment set
                // below.
                rect.Margin = new Thickness(i * larghezzapercoefficiente, 0, 0, 0);
                rect.Stroke = Brushes.LightGray;
                rect.StrokeThickness = 1;

                if (addseparatore)
                {
                    Rectangle rettseparatore = new Rectangle();
                    rettseparatore.Width = 1;
                    rettseparatore.Height = rect.Height;
                    // The separator's left edge is one column width further, at the boundary with
                    // the next day.
                    rettseparatore.Margin = new Thickness(rect.Margin.Left + larghezzapercoefficiente, rect.Margin.Top, rect.Margin.Right, rect.Margin.Bottom);
                    rettseparatore.Stroke = Brushes.Black;
                    rettseparatore.StrokeThickness = 2;
                    rettseparatore.HorizontalAlignment = HorizontalAlignment.Left;
                    Separatori.Add(rettseparatore);
                }

                rect.HorizontalAlignment = HorizontalAlignment.Left;
                stkVisualizzazione.Children.Add(rect);
            }
            i = 0;
            // The counter starts at 1, so the lines fall at height, 2 × height and so on, one
            // under each row.
            foreach (Risorsa stazione in model.ListaSale)
            {
                i++;
                Line line = new Line();
                line.X1 = 0;
                line.Y1 = i * model.AltezzaPerCoefficiente;
                line.X2 = model.GiorniPlanning * larghezzapercoefficiente;
                line.Y2 = i * model.AltezzaPerCoefficiente;
                line.Stroke = Brushes.LightGray;
                stkVisualizzazione.Children.Add(line);
            }
            stkVisualizzazione.Height = model.AltezzaPerCoefficiente * model.ListaSale.Count;
            stkVisualizzazione.Width = model.GiorniPlanning * larghezzapercoefficiente;

            foreach (Rectangle separatore in Separatori)
            {
                stkVisualizzazione.Children.Add(separatore);
            }
        }

        private void calcoladimensionefont()
        {
        }

        private double calcolalarghezzapercoefficiente()
        {
            // Measures "00", the widest day number, so that any day label fits in a column.
            FormattedText ft = new FormattedText("00", System.Globalization.CultureInfo.CurrentCulture,
                                                 FlowDirection.LeftToRight,
                                                 new Typeface(FontFamily.Source.ToString()), (double)model.dimensionefont, Brushes.Black);
            return ft.Width + (double)model.larghezzacolonnaplanning;
        }
        /// <summary>
        /// The count parameter is used for any month, not only the first one. It adds one day cell
        /// per day starting from datainizio.
        /// </summary>
        private void aggiungidescrizionigiorni(int giornimancantiprimomese, DateTime datainizio)
        {
            for (int i = 0; i < giornimancantiprimomese; i++)
            {
                DateTime data = datainizio.AddDays(i);
                IntestazioneGiornoPlanning ig = new IntestazioneGiornoPlanning(data, (double)model.dimensionefont, larghezzapercoefficiente, model.AltezzaPerCoefficiente);
                ig.Background = System.Windows.Media.Brushes.White;
                if (data.DayOfWeek == DayOfWeek.Saturday)
                {
                    ig.Background = Brushes.LightBlue;
                }
                if (data.DayOfWeek == DayOfWeek.Sunday)
                {
                    ig.Background = Brushes.LightSalmon;
                }
                stkGiorno.Children.Add(ig);
            }
            stkGiorno.Height = model.AltezzaPerCoefficiente;
            // The header's total height is the month strip plus the day strip.
            stkIntestazione.Height = stkMese.Height + stkGiorno.Height;
        }
        private double calcolaaltezzapercoefficiente()
        {
            FormattedText ft = new FormattedText("00", System.Globalization.CultureInfo.CurrentCulture,
                                                      FlowDirection.LeftToRight,
                                                      new Typeface(FontFamily.Source.ToString()), (double)model.dimensionefont, Brushes.Black);
            // Adds 5 pixels of vertical room above the measured text height.
            return ft.Height + 5;
        }
        /// <summary>
        /// Month header cell whose width is the month's visible days times the column width, so it
        /// sits above bridator day columns.
        /// </summary>
        private Border crealabel(int anno, int mese, double width)
        {
            ToolTip tp = new ToolTip();
            TextBlock lbl = new TextBlock();
            lbl.Height = model.AltezzaPerCoefficiente;
            lbl.FontSize = (double)model.dimensionefont;
            // The month name comes from Libreria.InfoGlobali.DescrizioneMese, and the leading
            // spaces indent it inside the cell.
            lbl.Text = "  " + Libreria.InfoGlobali.DescrizioneMese(mese) + " " + anno.ToString();
            tp.Content = lbl.Text;
            lbl.ToolTip = tp;

            lbl.HorizontalAlignment = HorizontalAlignment.Center;
            lbl.Background = System.Windows.Media.Brushes.White;
            lbl.Width = width;
            lbl.Focusable = false;
            Border bd = new Border();
            bd.BorderThickness = new Thickness(1);
            bd.BorderBrush = Brushes.Gray;
            bd.Child = lbl;
            bd.Height = model.AltezzaPerCoefficiente;
            // The border takes the label's width so that the month cells line up with the day
            // columns beneath them.
            bd.Width = lbl.Width;
            return bd;
        }
        private void stkVisualizzazione_MouseEnter(object sender, MouseEventArgs e)
        {

        }
        private MenuItem getMenuItem(LibreriaHotel.Model.TipiMenuItem tipo, object arg)
        {
            return null;
        }
        private void nuovaoperazione(object sender, RoutedEventArgs arg)
        {
        }
        /// <summary>
        /// Returns the same size that CaricaCalendarioSale gives the drawing panel: days × column
        /// width by halls × row height.
        /// </summary>
        public Size GetSize()
        {
            return new Size((double)(model.GiorniPlanning * this.larghezzapercoefficiente), (double)model.AltezzaPerCoefficiente * model.ListaSale.Count);
        }
        /// <summary>
        /// Returns the live children collection of the panel, so changes a caller makes to it
        /// appear in the drawing.
        /// </summary>
        public UIElementCollection GetOggetti()
        {
            return stkVisualizzazione.Children;
        }

        /// <summary>
        /// A null argument does nothing. Any other collection leads to the same full redraw, which
        /// reloads bookings through model.GetPrenotazioni.
        /// </summary>
        public void ridisegnaPlanning(ObservableCollection<Prenotazione> prenotazioni)
        {
            if (prenotazioni == null) return;
            foreach (Prenotazione p in prenotazioni)
            {
            }
            ridisegnaPlanning();
        }

        /// <summary>
        /// Adds a single bar on top of the current drawing without clearing anything.
        /// </summary>
        private void model_DisegnaPrenotazioneEvent(object sender, Prenotazione prenotazione)
        {
            disegnaprenotazione(prenotazione);
        }
    }
}
