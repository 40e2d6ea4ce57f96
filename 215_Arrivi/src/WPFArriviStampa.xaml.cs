/*
 * Modal print dialog over an ArriviVVM. It holds arrival and departure dates that raise
 * PropertyChanged and binds the passed model as DataContext. On OK it closes with a true
 * DialogResult and then asks the model to print arrivals. Cancel closes with false. The order
 * combo box gets focus when the window loads.
 */
using Arrivi.Model;
using Arrivi.VVModel;
using System;
using System.Windows;
using System.Windows.Controls;
using Libreria;

namespace Arrivi
{
    /// <summary>
    /// Logica di interazione per WPFArriviStampa.xaml
    /// </summary>
    public partial class WPFArriviStampa : Window, System.ComponentModel.INotifyPropertyChanged
    {

        #region CAMPI
        private DateTime dataarrivo;
        private DateTime datapartenza;

        #endregion

        #region PROPRIETA

        /// <summary>
        /// The setter raises PropertyChanged on every assignment, even when the date is unchanged.
        /// </summary>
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

        #endregion
        private ArriviVVM model = null;

        #region PUBLIC METODI

        /// <summary>
        /// This constructor leaves model null, and the OK handler dereferences it, so only the
        /// model-taking constructor supports printing.
        /// </summary>
        public WPFArriviStampa()
        {
            InitializeComponent();          
        }

        public WPFArriviStampa(ArriviVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = model;
        }



        #endregion

        #region PROTECTED METODI

        protected void OnPropertyChanged(string propertyName)
        {
            PropertyChanged?.Invoke(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
        }
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;

        #endregion

        #region PRIVATE METODI
        /// <summary>
        /// Setting DialogResult requires the window to have been shown through ShowDialog.
        /// StampaArrivi runs after Close, still inside this click handler.
        /// </summary>
        private void btnOk_Click(object sender, RoutedEventArgs e)
        {

            this.DialogResult = true;
            this.Close();

            model.StampaArrivi();

        }

        private void btnAnnulla_Click(object sender, RoutedEventArgs e)
        {
            this.DialogResult = false;
            this.Close();
        }


        #endregion

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            cmbOrdine.Focus();
        }
    }
}
