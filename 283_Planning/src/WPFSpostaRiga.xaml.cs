/*
 * Dialog that collects a target for moving a booking: the source room code and start date arrive
 * through the constructor, and the user supplies an end date and destination. The window is its
 * own DataContext, so its XAML bindings read and write these notifying properties. The confirm
 * handler closes the window with a true DialogResult only when the entered values pass validation,
 * and the cancel handler closes it with false.
 */
using System;
using System.ComponentModel;
using System.Windows;
using System.Windows.Controls;

namespace Planning
{
    /// <summary>
    /// Logica di interazione per WPFSpostaRiga.xaml
    /// </summary>
    public partial class WPFSpostaRiga : Window, INotifyPropertyChanged
    {
        private string camera;
        public string Camera
        {
            get
            {
                return camera;
            }
            set
            {
                camera = value;
                OnPropertyChanged(nameof(Camera));
            }
        }
        private DateTime datainizio;
        public DateTime DataInizio
        {
            get
            {
                return datainizio;
            }
            set
            {
                datainizio = value;
                OnPropertyChanged(nameof(DataInizio));
            }
        }
        private DateTime datafine;
        public DateTime DataFine
        {
            get
            {
                return datafine;
            }
            set
            {
                datafine = value;
                OnPropertyChanged(nameof(DataFine));
            }
        }
        private string cameradestinazione;

        public string CameraDestinazione
        {
            get { return cameradestinazione; }
            set 
            {
                cameradestinazione = value;
                OnPropertyChanged(nameof(CameraDestinazione));
            }
        }

        public WPFSpostaRiga(string codicerisorsa, DateTime datainizioimpegno)
        {
            this.WindowStartupLocation = WindowStartupLocation.CenterScreen;
            // Camera is assigned before DataContext exists, so the bindings read its current value
            // when DataContext is set on the next lines.
            this.Camera = codicerisorsa;
            this.InitializeComponent();
            this.DataContext = this;
            // DataInizio is set after DataContext, and bridator change notification refreshes the
            // start-date box; DataFine is left at bridator default value for the user to fill.
            this.DataInizio = datainizioimpegno;
            this.txtDataInizio.Focus();
        }

        /// <summary>
        /// Starting with an empty delegate lets setters raise the event before any binding has
        /// subscribed.
        /// </summary>
        public event PropertyChangedEventHandler PropertyChanged = delegate { };

        public void OnPropertyChanged(string propertyName)
        {
            PropertyChanged?.Invoke(this, new PropertyChangedEventArgs(propertyName));
        }

        /// <summary>
        /// Confirm handler that leaves the window open when a check fails. The checks are: either
        /// date matches Libreria.FunzioniNumeriche.IsNullOrZero, the end date is before the start
        /// date, or the destination is null or empty. For example, a start of 10 March with an end
        /// of 9 March is rejected. Equal start and end dates pass, because only a strictly earlier
        /// end is refused.
        /// </summary>
        private void Button_Click(object sender, RoutedEventArgs e)
        {
            if (Libreria.FunzioniNumeriche.IsNullOrZero(this.DataInizio) || Libreria.FunzioniNumeriche.IsNullOrZero(this.DataFine) || this.DataFine < this.DataInizio || string.IsNullOrEmpty(this.CameraDestinazione))
                return;
            this.DialogResult = true;
            this.Close();
        }

        /// <summary>
        /// Cancel handler that closes the window with DialogResult false.
        /// </summary>
        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            this.DialogResult = false;
            this.Close();
        }
    }
}
