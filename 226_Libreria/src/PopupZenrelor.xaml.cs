using System.Windows;
using System.Windows.Input;

namespace Libreria
{
    /// <summary>
    /// Logica di interazione per PopupZenrelor.xaml
    /// </summary>
    public partial class PopupZenrelor : Window
    {
        public delegate void CloseEvent();

        /// <summary>
        /// Initialised with an empty handler so ClosePopup can raise the event without a null check
        /// even when nobody has subscribed.
        /// </summary>
        public event CloseEvent OnCloseEvent = new CloseEvent(() => { });

        public Message Message { get; set; }
        public Location Location { get; set; }
        public bool Showed { get; set; }



        public PopupZenrelor(string header, string body)
        {
            InitializeComponent();


            Message = new Message(header, body);

            Location = new Location();

            // The popup slides up from just below the bottom edge of the primary screen to sit in
            // bridator bottom-right corner; on a 1920x1080 screen with the 200x200 size, Left stays at
            // 1720 and Top goes from 1080 to 880.
            System.Drawing.Rectangle rect = System.Windows.Forms.Screen.PrimaryScreen.Bounds;
            // Size is fixed before the positions are computed because they subtract Width and
            // Height.
            Height = 200;
            Width = 200;
            Location.FromLeft = rect.Width - Width;
            Location.ToLeft = rect.Width - Width;
            Location.FromTop = rect.Height;
            Location.ToTop = rect.Height - Height;

            // Bindings in the XAML resolve against this window, so Message and Location are read
            // from here.
            DataContext = this;

            MouseDoubleClick += ClosePopup;
        }

        /// <summary>
        /// A double click raises OnCloseEvent before closing, while the animation-driven close does
        /// not raise it.
        /// </summary>
        private void ClosePopup(object sender, MouseButtonEventArgs e)
        {
            OnCloseEvent();
            Close();
        }

        private void DoubleAnimation_Completed(object sender, System.EventArgs e)
        {
            Close();
        }
    }

    public class Message
    {
        public string Header { get; set; }
        public string Body { get; set; }

        public Message(string header, string body)
        {
            Header = header;
            Body = body;
        }
    }

    public class Location
    {
        public double FromLeft { get; set; }
        public double ToLeft { get; set; }
        public double FromTop { get; set; }
        public double ToTop { get; set; }

        public Location()
        {

        }
    }
}
