/*
 * Code-behind for a WPF user control bound to an IvaPeriodicaVVM. The model becomes the
 * DataContext, Loaded gives its DataImpegno a default, and each button handler forwards to one
 * model method.
 */
using Controlli;
using System;
using System.Windows;
using System.Windows.Controls;
using static Libreria.FunzioniNumeriche;

namespace IvaPeriodica {
    /// <summary>
    /// Logica di interazione per UCIvaPeriodicaLiquidazioniIvp2023.xaml
    /// </summary>
    public partial class UCIvaPeriodicaLiquidazioniIvp2023 : UserControl {
        /// <summary>
        /// Shared view model. It stays null when the parameterless constructor is used.
        /// </summary>
        IvaPeriodica.VVModel.IvaPeriodicaVVM model = null;

        public UCIvaPeriodicaLiquidazioniIvp2023() {
        }

        public UCIvaPeriodicaLiquidazioniIvp2023(IvaPeriodica.VVModel.IvaPeriodicaVVM model) {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e) {
            // Sets today's date only when IsNullOrZero reports DataImpegno as unset, so a date
            // already on the model survives each load.
            if (IsNullOrZero(model.LiquidazioneIva.DataImpegno)) model.LiquidazioneIva.DataImpegno = DateTime.Today;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e) => model.EsciPageGestione();

        private void btnAggiorna_Click(object sender, RoutedEventArgs e) => model.Aggiorna();

        private void ctrIvaPeriodica(object sender, RoutedEventArgs e) => model.ctrIvaPeriodica();

    }
}
