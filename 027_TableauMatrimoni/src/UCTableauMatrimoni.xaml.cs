/*
 * Draws a month calendar of booking tiles for the model's current month and year, and shows the
 * bookings of a chosen day in a side panel. The constructor binds the model, stores the usable
 * size, adds a toolbar and subscribes disegnatableau to DisegnaTableauEvent, so the model can ask
 * for a redraw; loading also draws once. Each draw loads bookings for a Monday-to-Sunday range
 * that covers the month, picks a scale factor that fits seven columns beside the side panel, and
 * places one tile per in-month day using absolute margins. Clicking a tile fills stkEvento with
 * UCEvento cards, whose delete and modify requests go back to the model.
 */
using Controlli;
using MatrimoniStati;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows.Media;
using System.Windows.Media.Animation;
using System.Windows.Media.Effects;
using TableauMatrimoni.VVModel;

#nullable disable annotations

namespace TableauMatrimoni
{
    /// <summary>
    /// Logica di interazione per UCTableauMatrimoni.xaml
    /// </summary>
    public partial class UCTableauMatrimoni : UserControl
    {

        private TableauMatrimoniVVM model;
        private int camereinorizzontale;
        private int camereinverticale;
        private double coefficiente;

        public UCTableauMatrimoni()
        {
            InitializeComponent();
        }

        public UCTableauMatrimoni(TableauMatrimoniVVM model) : this()
        {
            this.model = model;
            this.DataContext = model;

            Libreria.InfoPage.ImpostaDimensioniSchermo(this);
            
            model.AltezzaUC = Height;
            // The width is reduced by 30 before it is stored, and calcolacoefficiente later sizes
            // the columns from this stored value.
            model.LarghezzaUC = Width-30;

            ControlliTableauEventi.ToolBarTableauEventi toolbarTableau = new ControlliTableauEventi.ToolBarTableauEventi(model);
            model.DisegnaTableauEvent += disegnatableau;
            stkToolbar.Children.Add(toolbarTableau);
            // The side panel starts open, so the first layout reserves the open-panel width.
            model.swcollapsed = false;

         
            Loaded += UCTableauMatrimoni_Loaded;
            Unloaded += UCTableauMatrimoni_Unloaded;
        }

        /// <summary>
        /// Loading calls ChiudiDateContattiMatrimoni and unloading calls ApriDateContattiMatrimoni,
        /// so the two calls track the board's presence in the visual tree.
        /// </summary>
        private void UCTableauMatrimoni_Unloaded(object sender, RoutedEventArgs e)
        {
            Main.MainWindow.ApriDateContattiMatrimoni();
        }

        private void UCTableauMatrimoni_Loaded(object sender, RoutedEventArgs e)
        {
            Console.Write(stkCentrale.RenderSize);
            Width = RenderSize.Width;
            disegnatableau();
            Main.MainWindow.ChiudiDateContattiMatrimoni();

        }

        private void disegnatableau()
        {

            stkEvento.Children.Clear();
            DateTime iniziomese;
            DateTime finemese;
            int tot = DateTime.DaysInMonth(model.AnnoCorrente, model.MeseCorrente);

            DateTime primogiornomese = new DateTime(model.AnnoCorrente, model.MeseCorrente, 1);
            DateTime ultimogiornomese = primogiornomese.AddMonths(1).AddDays(-1);

            // d1 is the number of days from the Monday before the 1st; Sunday gives -1, which
            // becomes 6. For example, a 1st on a Wednesday gives 2.
            int d1 =  (int)primogiornomese.DayOfWeek-1;
            if (d1 < 0) d1 = 6;

            // A last day on a Sunday gives 7, which adds a whole extra week, so the range always
            // ends on a Sunday.
            int d2 = 7- (int)ultimogiornomese.DayOfWeek;

            // tot is the inclusive day count from Monday to Sunday, so it is a multiple of 7. For
            // example, a 30-day month that starts on a Wednesday ends on a Thursday, which gives
            // 2+30+3=35, that is five rows.
            tot = tot + d1 + d2;
            iniziomese = primogiornomese.AddDays(-d1);
            finemese = ultimogiornomese.AddDays(d2);

            model.CaricaEventi(iniziomese, finemese);
            
            stkCentrale.Children.Clear();
            // calcolacoefficiente subtracts before it tests, so the first scale it tries is 2.9.
            coefficiente = 3;
            calcolacoefficiente();
            int nocamere=0;
            camereinverticale = tot / 7;
            for (int iv = 0; iv < camereinverticale; iv++)
            {
               
               
                for (int i = 0; i < camereinorizzontale; i++)
                {

                    if (nocamere < tot)
                    { 
                        DateTime giorno = iniziomese.AddDays(nocamere);
                        // A tile lists bookings without IdEvento on their DataOpzionata day,
                        // together with bookings that have IdEvento on their DataEvento day,
                        // leaving out state CC; Union drops items that appear in both.
                        ObservableCollection<Model.Prenotazione> eventi = new ObservableCollection<Model.Prenotazione>(model.Eventi.Where(p => p.DataOpzionata == giorno && !p.IdEvento.HasValue));
                        ObservableCollection<Model.Prenotazione> evento = new ObservableCollection<Model.Prenotazione>(model.Eventi.Where(p => p.DataEvento == giorno && p.IdEvento.HasValue && p.Stato != "CC"));
                        eventi = new ObservableCollection<Model.Prenotazione>(evento.Union(eventi));

                        ControlliTableauMatrimoni.GiornoTableauMatrimoni g = new ControlliTableauMatrimoni.GiornoTableauMatrimoni(eventi, giorno, model.ListaStrutture, model.obvitix.TipoRappresentazioneTableuEventi) { };
                        g.MostraEventoEvent += Camera_MostraEventoEvent;
                        g.VaiaEventoEvent += Camera_VaiaEventoEvent;
                        g.NuovoContattoEvent += Camera_NuovoContattoEvent;
                        ScaleTransform scaleTransform = new ScaleTransform(coefficiente, coefficiente);
                        g.LayoutTransform = scaleTransform;
                        g.stkEventi.LayoutTransform = scaleTransform;

                        // Tiles are 210 wide with a gap of 10 and a left inset of 20, all scaled.
                        // At scale 1, column 2 sits at 420+30+20=470.
                        double x = i * 210 * coefficiente + (i+1) * 10 * coefficiente + 20 * coefficiente;
                        // Rows are 155 high with a gap of 10. At scale 1, row 1 sits at
                        // 155+20=175.
                        double y = iv * 155 * coefficiente + (iv+1) * 10 * coefficiente;
                     
                        g.HorizontalAlignment = HorizontalAlignment.Left;
                        g.VerticalAlignment = VerticalAlignment.Top;
                        g.Margin = new Thickness(x, y, 0, 0);
                        DropShadowEffect shadow = new DropShadowEffect();
                        shadow.Color = Colors.LightGray;
                        g.Effect = shadow;
                        // Days from the neighbouring months still advance the counter but are not
                        // added, which leaves empty slots.
                        if(giorno.Month == model.MeseCorrente) stkCentrale.Children.Add(g);
                        nocamere += 1;
                    }
                }
            }

            stsbar.Items.Clear();

        }

        private void Camera_NuovoContattoEvent(DateTime data)
        {
            model.NuovoContatto(data);
        }

        /// <summary>
        /// The clicked date is ignored; only the id and the event flag reach the model.
        /// </summary>
        private void Camera_VaiaEventoEvent(int id, DateTime data, bool swevento)
        {
            model.ModificaEvento(id,swevento);
        }

        /// <summary>
        /// Unlike the tile filter, this lists every booking whose option date or event date
        /// matches, whatever its IdEvento or state.
        /// </summary>
        private void Camera_MostraEventoEvent(int id,DateTime data,bool swevento)
        {

            lbldata.Content = data.ToString("dd/MM/yyyy");
            stkEvento.Children.Clear();
            ObservableCollection<Model.Prenotazione> evento1 = new ObservableCollection<Model.Prenotazione>(model.Eventi.Where(x => x.DataOpzionata == data));
            ObservableCollection<Model.Prenotazione> evento2 = new ObservableCollection<Model.Prenotazione>(model.Eventi.Where(x => x.DataEvento == data));
            evento2 = new ObservableCollection<Model.Prenotazione>(evento2.Union(evento1));

            foreach (Model.Prenotazione ev in evento2)
            {
                UCEvento uc = new UCEvento(stkEvento,ev);
                uc.ModificaEventoEvent += Uc_ModificaEventoEvent;
                uc.CancellaEventoEvent += Uc_CancellaEventoEvent;
                stkEvento.Children.Add(uc);
            }
        }

        private void Uc_CancellaEventoEvent(int? id,DateTime? data,bool swEvento)
        {
            // Bookings without IdEvento are cancelled by id and date; bookings with IdEvento are
            // cancelled by id alone.
            if (!swEvento) model.CancellaEvento(id.Value, data.Value, false); else model.CancellaEvento(id.Value, null, true);
        }

        private void Uc_ModificaEventoEvent(int? id, DateTime? data,bool swEvento)
        {
            model.ModificaEvento(id.Value,swEvento);
        }



        /// <summary>
        /// Builds a grey, read-only, non-focusable TextBox for the status bar.
        /// </summary>
        private TextBox nuovaTBStatusbar()
        {
            TextBox r = new TextBox();
            r.Background = Brushes.LightGray;
            r.Focusable = false;
            r.IsReadOnly = true;

            return r;
        }

        private void calcolacoefficiente()
        {
            int larghezzaquadrotto = 230;

            // The space reserved for the side panel is 230 when it is open, 75 when it is
            // collapsed and 0 when it is closed (null).
            if (model.swcollapsed == true) larghezzaquadrotto = 75; else { if (!model.swcollapsed.HasValue) larghezzaquadrotto = 0; }

            // The scale drops by 0.1 until at least seven tiles fit. For example, a width of 1500
            // with 230 reserved gives 6 columns at 0.9 and 7 at 0.8, so it stops near 0.8.
            do
            {
                coefficiente = coefficiente - 0.1;
                camereinorizzontale = (int)Math.Truncate((model.LarghezzaUC - (larghezzaquadrotto * coefficiente)) / (210 * coefficiente));
            }
            while (camereinorizzontale < 7);
            // Extra columns that would fit are discarded; the grid is always seven days wide.
            camereinorizzontale = 7;
        }

        private void RidimensionaPanel(object sender, RoutedEventArgs e)
        {

            // Negating a null bool? stays null, so this toggle has no effect once the panel is
            // closed.
            model.swcollapsed = (!model.swcollapsed);
            calcoladimensionepanel();
        }

        private void ChiudiPanel(object sender, RoutedEventArgs e)
        {
            model.swcollapsed = null;
            calcoladimensionepanel();
        }

        private void calcoladimensionepanel()
        {
            if (model.swcollapsed == true) stkcollapsable.Width = 60; else { if (model.swcollapsed == false)  stkcollapsable.Width = 200; else stkcollapsable.Width = 0; }

            // The right column is 10 wider than the panel, and the board is redrawn because the
            // scale depends on swcollapsed.
            GridLength g = new GridLength(stkcollapsable.Width + 10);
            rightcolumn.Width = g;
            disegnatableau();
        }
    }
}
