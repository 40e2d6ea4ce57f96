/*
 * Draws one appointment as a button that is 20 pixels tall per whole half hour, with subject,
 * place, contact and recurrence in its text and tooltip. Presses and moves on the button are
 * forwarded through this class's own PreviewMouseLeftButtonDown and PreviewMouseMove events, which
 * hide the inherited ones. The control subscribes its own handlers to those events, so a press
 * records a start point and a long enough move starts a drag-and-drop of the appointment. A thumb
 * resizes the button, with the forwarding unhooked while it moves, and the added time is reported
 * through DragCompleted.
 */
using Agenda.Model;
using System;
using System.Linq;
using System.Text;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows.Input;
using System.Windows.Media;

namespace Agenda.View
{
    /// <summary>
    /// Logica di interazione per UCAppuntamento.xaml
    /// </summary>
    public partial class UCAppuntamento : UserControl
    {
        /// <summary>
        /// These delegates are invoked directly with no null check, so an owner must subscribe to
        /// the matching public event before it can be raised.
        /// </summary>
        private EventHandler<AppuntamentoEventArgs> ClickEvent;
        private EventHandler<MouseButtonEventArgs> PreviewMouseLeftButtonDownEvent;
        private EventHandler<MouseEventArgs> PreviewMouseMoveEvent;
        private EventHandler<AppuntamentoEventArgs> DragCompletedEvent;
        /// <summary>
        /// Window-relative point of the last forwarded left press; the drag distance is measured
        /// from it.
        /// </summary>
        Point startPointDD;
        /// <summary>
        /// Grid height when a resize starts; CalcolaOraFine overwrites it with the change in
        /// height.
        /// </summary>
        private double altezzaprova;
        public Model.Agenda Appuntamento { get; set; }
        /// <summary>
        /// Compact form for a month layout: a fixed 20 by 75 box with the resize thumb hidden,
        /// applied after the main constructor has built the content.
        /// </summary>
        public UCAppuntamento(Model.Agenda appuntamento, bool mese):this (appuntamento)
        {
            
            this.Height = 20;
            this.grid1.Height = 20;
            this.btnAppuntamento.Height = 20;
            this.Width = 75;
            this.txtAppuntamento.Width = 75;
            this.Margin = new Thickness(0, 0, 0, 0);
            this.myThumb.Visibility = System.Windows.Visibility.Hidden;
        }
        public UCAppuntamento(Model.Agenda appuntamento)
        {

            InitializeComponent();
            Appuntamento = appuntamento;
            // OraInizio and OraFine must both have values, since .Value throws otherwise. Example:
            // 9:00 to 10:15 is 75 minutes, and 75/30 truncates to 2, giving 40 pixels. Anything
            // under 30 minutes gives 0.
            var ore = (appuntamento.OraFine.Value - appuntamento.OraInizio.Value);
            // Calcolo la dimensione in base alla durata dell'appuntamento
            this.Height = (int)(ore.TotalMinutes / 30) * 20;
            this.grid1.Height = (int)(ore.TotalMinutes / 30) * 20;
            this.btnAppuntamento.Height = (int)(ore.TotalMinutes / 30) * 20;
            
            this.VerticalContentAlignment = VerticalAlignment.Stretch;
            this.HorizontalContentAlignment = HorizontalAlignment.Stretch;
            
            txtAppuntamento.Text = appuntamento.Oggetto + " ";
            if (!string.IsNullOrEmpty(appuntamento.Luogo))
                txtAppuntamento.Text += "(" + appuntamento.Luogo + ")"; 
            if (appuntamento.anagrafica != null)            
                txtAppuntamento.Text += Environment.NewLine + "[" + appuntamento.anagrafica.RagionprineVane + "]";
            if (appuntamento.TipoRicorrenza != null)
            {
                // Each known code appends its word directly after the text so far, with no
                // separator; any other code adds nothing.
                switch (appuntamento.TipoRicorrenza.Codice)
                {
                    case "G":                        
                        txtAppuntamento.Text += "GIORNALIERO";
                        break;
                    case "M":
                        txtAppuntamento.Text += "MENSILE";                        
                        break;
                    case "A":
                        txtAppuntamento.Text += "ANNUALE";                        
                        break;
                    case "S":
                        txtAppuntamento.Text += "SETTIMANALE";                        
                        break;
                };

            };           


            // The negative bottom margin shrinks the layout slot to one 20-pixel row while the
            // button keeps its full height. At 60 pixels the margin is -40, so the button overlaps
            // the rows below.
            this.Margin = new Thickness(0,0,0, 20 - this.Height);

            //Mi salvo i MINUTI dell'inzio appuntamento
            MinutiAppuntamento = appuntamento.OraInizio.Value.Minutes;

            // Button press and move go to forwarders that raise this class's own events, not the
            // inherited WPF ones.
            btnAppuntamento.Click += BtnAppuntamento_Click;
            btnAppuntamento.PreviewMouseLeftButtonDown += btnAppuntamento_PreviewMouseLeftButtonDown; ;
            btnAppuntamento.PreviewMouseMove += btnAppuntamento_PreviewMouseMove;
            //Evento On top of the appointment
            this.PreviewMouseLeftButtonDown += UCAppuntamento_PreviewMouseLeftButtonDown;
            // Inside this class these names resolve to the custom events. The drag handlers are
            // therefore subscribed to the forwarded delegates and receive this control as sender.
            this.PreviewMouseMove += UCAppuntamento_PreviewMouseMove;
            // Tooltip lines are subject, place, start date and time, end date and time, then the
            // contact when present.
            StringBuilder stringBuilder = new StringBuilder();
            stringBuilder.Append(appuntamento.Oggetto + Environment.NewLine);
            stringBuilder.Append(appuntamento.Luogo + Environment.NewLine);
            stringBuilder.Append(appuntamento.DataInizio.ToShortDateString() + " " + appuntamento.OraInizio.ToString() + Environment.NewLine);
            stringBuilder.Append(appuntamento.DataFine.ToShortDateString() + " " + appuntamento.OraFine.ToString());
            if (appuntamento.anagrafica != null)
                stringBuilder.Append(Environment.NewLine + "[" + appuntamento.anagrafica.RagionprineVane + "]");
            tooltip.Content = stringBuilder.ToString();
            btnAppuntamento.ToolTip = tooltip;            
        }

        private void UCAppuntamento_PreviewMouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            // Taken relative to the window so it matches the position read in the move handler.
            startPointDD = e.GetPosition(null);
        }

        private void btnAppuntamento_PreviewMouseMove(object sender, MouseEventArgs e)
        {
            PreviewMouseMoveEvent(this, e);
        }

        private void btnAppuntamento_PreviewMouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            PreviewMouseLeftButtonDownEvent(this, e);
        }

        private void UCAppuntamento_PreviewMouseMove(object sender, MouseEventArgs e)
        {
            // A drag starts only while the left button is held and the pointer has moved past the
            // system minimum on both axes at once. A purely vertical or horizontal move does not
            // start one.
            Point mousePos = e.GetPosition(null);
            Vector diff = startPointDD - mousePos;

            if (e.LeftButton == MouseButtonState.Pressed &&
                        (Math.Abs(diff.X) > SystemParameters.MinimumHorizontalDragDistance &&
                        Math.Abs(diff.Y) > SystemParameters.MinimumVerticalDragDistance))
            {
                // Get the dragged appuntamento
                UCAppuntamento appuntamento = sender as UCAppuntamento;
                // The cast succeeds because the forwarder passes this control as sender.
                Model.Agenda myData = appuntamento.Appuntamento;
                // The appointment travels under the format name "myFormat", so a drop target has
                // to read it with that name.
                DataObject dragData = new DataObject("myFormat", myData);
                DragDrop.DoDragDrop(appuntamento, dragData, DragDropEffects.Move);
            }
        }

        private void BtnAppuntamento_Click(object sender, RoutedEventArgs e)
        {
            // Reports the appointment id only; the containing day view adds the day.
            ClickEvent(sender, new AppuntamentoEventArgs() { Id = this.Appuntamento.Id });
        }       

        //ridimensiona l'appuntamento
        private void onDragDelta(object sender, DragDeltaEventArgs e)
        {
            // A zero-width control gets the event marked as handled, and the resize below still
            // runs.
            if (this.Width == 0) e.Handled = true;

            // Example: a 40-pixel button dragged down 15 becomes 55 tall with a bottom margin of
            // -35. A change that would go below zero is ignored.
            double y_valore = this.btnAppuntamento.Height + e.VerticalChange;

            if (y_valore >= 0)
            {
                this.btnAppuntamento.Height = y_valore;
                this.Height = y_valore;
                this.grid1.Height = y_valore;
                this.btnAppuntamento.Height = y_valore;
                this.Margin = new Thickness(0, 0, 0, 20 - this.Height);
            }
        }

        //Ciene chiamanto nel momento in cui comincio il drag&drop
        private void onDragStarted(object sender, DragStartedEventArgs e)
        {
            // Saves the starting height so that CalcolaOraFine can measure the change.
            this.altezzaprova = this.grid1.Height;
            this.myThumb.Background = System.Windows.Media.Brushes.Red;

            // Blocco in via temporanea i drag and drop degli appuntamenti
            this.btnAppuntamento.PreviewMouseLeftButtonDown -= btnAppuntamento_PreviewMouseLeftButtonDown;
            // Unhooking these keeps a thumb drag from also starting a drag-and-drop of the whole
            // appointment; onDragCompleted hooks the same handlers back.
            this.btnAppuntamento.PreviewMouseMove -= btnAppuntamento_PreviewMouseMove;
            this.PreviewMouseLeftButtonDown -= UCAppuntamento_PreviewMouseLeftButtonDown;

        }

        //Anche questo evento gestisce il ridimensionamento
        private void onDragCompleted(object sender, DragCompletedEventArgs e)
        {
            this.myThumb.Background = System.Windows.Media.Brushes.Aquamarine;
            // sblocco i drag and drop
            this.btnAppuntamento.PreviewMouseLeftButtonDown += btnAppuntamento_PreviewMouseLeftButtonDown;
            this.btnAppuntamento.PreviewMouseMove += btnAppuntamento_PreviewMouseMove;
            this.PreviewMouseLeftButtonDown += UCAppuntamento_PreviewMouseLeftButtonDown;

            // Ora carries the added duration, not an end time.
            DragCompletedEvent(sender, new AppuntamentoEventArgs() { Id = this.Appuntamento.Id, Ora= CalcolaOraFine() });
        }

        /// <summary>
        /// Turns the height change since onDragStarted into minutes, rounding growth up to whole
        /// half hours. For example, 50 pixels is 2 rows with a remainder, so 3 rows and 90 minutes.
        /// When shrinking, division truncates toward zero and the remainder is negative, so -30
        /// pixels gives -30 minutes. It overwrites altezzaprova, so a second call without a new
        /// drag start returns a different value.
        /// </summary>
        public TimeSpan CalcolaOraFine()
        {
            this.altezzaprova = this.grid1.Height - this.altezzaprova;
            int appuntamentiIncidenti = (int)(this.altezzaprova) / 20;
            if (this.altezzaprova % 20 > 0)
                appuntamentiIncidenti++;
            return new TimeSpan(0, appuntamentiIncidenti * 30, 0);
        }

        /// <summary>
        /// Add and remove only combine into the private delegates. PreviewMouseLeftButtonDown and
        /// PreviewMouseMove share names with UIElement events and hide them for code that uses this
        /// type.
        /// </summary>
        public event EventHandler<AppuntamentoEventArgs> Click
        {
            add
            {
                ClickEvent += value;
            }
            remove
            {
                ClickEvent -= value;
            }
        }

        public event EventHandler<AppuntamentoEventArgs> DragCompleted
        {
            add
            {
                DragCompletedEvent += value;
            }
            remove
            {
                DragCompletedEvent -= value;
            }
        }

        public event EventHandler<MouseButtonEventArgs> PreviewMouseLeftButtonDown
        {
            add
            {
                PreviewMouseLeftButtonDownEvent += value;
            }
            remove
            {
                PreviewMouseLeftButtonDownEvent -= value;
            }
        }

        public event EventHandler<MouseEventArgs> PreviewMouseMove
        {
            add
            {
                PreviewMouseMoveEvent += value;
            }
            remove
            {
                PreviewMouseMoveEvent -= value;
            }
        }

        /// <summary>
        /// One tooltip per control, filled in by the constructor.
        /// </summary>
        ToolTip tooltip = new ToolTip();

        /// <summary>
        /// Minutes past the hour of the start time, set in the constructor.
        /// </summary>
        public int MinutiAppuntamento = 0;
    }
}
