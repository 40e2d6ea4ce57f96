/*
 * Asks for a reprint date range held in the shared model and reports the outcome through
 * DialogResult: true only when both filter dates are set and in order, false on cancel.
 */
using CassaHotel.VVModel;
using Libreria;
using System;
using System.Windows;

namespace CassaHotel
{
    /// <summary>
    /// Logica di interazione per WPFCassaHotelRistampaPeriodo.xaml
    /// </summary>
    public partial class WPFCassaHotelRistampaPeriodo : Window
    {
        private CassaHotelVVM model = null;

        public WPFCassaHotelRistampaPeriodo()
        {
            InitializeComponent();
        }
        public WPFCassaHotelRistampaPeriodo(CassaHotelVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            // Invalid dates leave the dialog open with no message.
            if (!ControlloDate()) return;
            this.DialogResult = true;
            this.Close();
        }


        /// <summary>
        /// Fails when either date is null or zero, or when the end is before the start.
        /// </summary>
        private Boolean ControlloDate()
        {
            if (model.DataInizioFiltro.IsNullOrZero() || model.DataFineFiltro.IsNullOrZero()) return false;
            if (model.DataFineFiltro < model.DataInizioFiltro) return false;
            return true;
        }

        private void btnAnnulla_Click(object sender, RoutedEventArgs e)
        {
            this.DialogResult = false;
            this.Close();
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            this.txtDatainizio.Focus();
        }
    }
}
