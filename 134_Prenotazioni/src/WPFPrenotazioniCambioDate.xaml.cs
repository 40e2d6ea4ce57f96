using Libreria;
using System;
using System.ComponentModel;
using System.Windows;

namespace Prenotazioni
{
    /// <summary>
    /// Asks the new arrival and departure of a stay, or its nights; swTutti moves every detail of
    /// the booking, not only the current one.
    /// </summary>
    public partial class WPFPrenotazioniCambioDate : Window, INotifyPropertyChanged
    {
        private DateTime dataarrivo;
        private DateTime datapartenza;

        public event PropertyChangedEventHandler PropertyChanged;

        /// <summary>The hotel's working date: a stay can't be moved to end before it.</summary>
        public DateTime DataLavoro { get; set; }
        public bool swTutti { get; set; }

        public DateTime DataArrivo
        {
            get { return dataarrivo; }
            set
            {
                // Moving the arrival keeps the nights and moves the departure with it.
                int durata = Durata;
                dataarrivo = value;
                datapartenza = value.AddDays(durata);
                OnPropertyChanged("DataArrivo");
                OnPropertyChanged("DataPartenza");
            }
        }

        public DateTime DataPartenza
        {
            get { return datapartenza; }
            set
            {
                datapartenza = value;
                OnPropertyChanged("DataPartenza");
                OnPropertyChanged("Durata");
            }
        }

        /// <summary>The nights between arrival and departure; setting it moves the departure.</summary>
        public int Durata
        {
            get { return (datapartenza - dataarrivo).Days; }
            set { DataPartenza = dataarrivo.AddDays(value); }
        }

        public WPFPrenotazioniCambioDate(DateTime dataarrivo, DateTime datapartenza)
        {
            this.dataarrivo = dataarrivo;
            this.datapartenza = datapartenza;
            InitializeComponent();
            DataContext = this;
        }

        private void OnPropertyChanged(string propertyName)
        {
            PropertyChanged?.Invoke(this, new PropertyChangedEventArgs(propertyName));
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            if (DataPartenza <= DataArrivo || DataPartenza < DataLavoro)
            {
                MessageBox.Show("Date non valide!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            DialogResult = true;
        }
    }
}
