/*
 * Modal form that collects an arrival date, a departure date and the swTutte flag, and binds to
 * its own properties. The two date setters raise PropertyChanged so bound controls refresh when
 * code changes them. The caller reads the values after ShowDialog and uses DialogResult to tell OK
 * from cancel.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.ComponentModel;

namespace Prenotazioni
{
    /// <summary>
    /// Logica di interazione per WPFPrenotazioniCamereLibere.xaml
    /// </summary>
    public partial class WPFPrenotazioniCamereLibere : Window, INotifyPropertyChanged
    {
        DateTime dataarrivo;
        DateTime datapartenza;

        public event PropertyChangedEventHandler PropertyChanged;

        public DateTime DataArrivo
        {
            get
            {
                return dataarrivo;
            }
            set
            {
                dataarrivo = value;
                OnPropertyChanged("DataArrivo");
            }
        }
        public DateTime DataPartenza
        {
            get
            {
                return datapartenza;
            }
            set
            {
                datapartenza = value;
                OnPropertyChanged("DataPartenza");
            }
        }
        /// <summary>
        /// Raises no change notification, so a value set from code after the window loads is not
        /// shown in the view.
        /// </summary>
        public bool swTutte { get; set; }

        public WPFPrenotazioniCamereLibere()
        {
            InitializeComponent();
            this.DataContext = this;
        }

        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null) PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            // Makes ShowDialog return true, which is how the caller knows the dates were accepted.
            this.DialogResult = true;
            this.Close();
        }

        private void btnAnnulla_Click(object sender, RoutedEventArgs e)
        {
            this.DialogResult = false;
            this.Close();
        }

        /// <summary>
        /// Puts the cursor on the arrival date when the window opens.
        /// </summary>
        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            txtDataArrivo.Focus();
        }
    }
}
