/*
 * Shows one 200 by 200 notification window for a MessaggioPopup, stacked upward from the
 * bottom-right of the primary screen's working area according to its order. Setting Order fills
 * Location with a start and end position, and the window is its own DataContext, so its markup
 * binds to Message and Location. Double-clicking, the completion of a handled animation or either
 * checkbox closes it. The Visualizza checkbox also raises OnVisualizzaEvent, so
 * PopupZenrelorManager can mark the message read.
 */
using System.Timers;
using Controlli;
using Libreria;
using System.Windows;
using System.Windows.Media.Animation;
using System.Windows.Threading;
using Main.Model;
using Message = Main.Model.Message;
using PopupEvent = Main.Model.PopupEvent;
using System;

namespace Main
{
    /// <summary>
    /// Logica di interazione per PopupZenrelor.xaml
    /// </summary>
    public partial class PopupZenrelor : Window
    {
        public delegate void VisualizzaEvent(object sender);
        public event VisualizzaEvent OnVisualizzaEvent = delegate { };
        public delegate void ChiudiPopupEvent(object sender);
        public event ChiudiPopupEvent OnChiudiPopupEvent = delegate { };
        public MessaggioPopup comunicazione;

        public Message Message { get; set; }
        public Model.Location Location { get; set; }

        private int order;
        public int Order
        {
            get { return order; }
            set
            {
                order = value;
                if (Location == null) Location = new Model.Location();

                // Example with a 1920 by 1040 working area and order 1: FromLeft and ToLeft are
                // 1720, FromTop is 840 and ToTop is 640. That is one 200-high slot above order 0,
                // which moves from 1040 to 840.
                Location.FromLeft = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width - Width;
                Location.ToLeft = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width - Width;
                Location.FromTop = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height - Height * order;
                Location.ToTop = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height - Height * order - Height;
            }
        }
        public PopupZenrelor(MessaggioPopup comunicazione, int order)
        {
            InitializeComponent();

            // Size is set before Order because the Order setter reads Width and Height to compute
            // Location.
            Height = 200;
            Width = 200;

            this.comunicazione = comunicazione;

            Order = order;

            Message = new Message(comunicazione.Oggetto, comunicazione.Corpo);

            Tag = comunicazione.Id;
            DataContext = this;

            MouseDoubleClick += ClosePopup;
        }

        private void ClosePopup(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            Close();
        }

        private void DoubleAnimation_Completed(object sender, EventArgs e)
        {
            Close();
        }

        private void cbVisualizza_Checked(object sender, RoutedEventArgs e)
        {
            // Closes before raising the event; the manager's handler then reads comunicazione from
            // the sender.
            Close();
            OnVisualizzaEvent(this);
        }

        private void cbChiudi_Checked(object sender, RoutedEventArgs e)
        {
            Close();
        }
    }
}
