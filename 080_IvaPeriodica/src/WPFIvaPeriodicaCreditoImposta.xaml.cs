/*
 * Code-behind for a WPF dialog window that shows an IvaPeriodicaVVM through its DataContext. Both
 * the exit and the confirm button only close the window, and neither handler reads or writes the
 * model.
 */
using System.Printing;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace IvaPeriodica {
    /// <summary>
    /// Logica di interazione per WPFIvaPeriodicaCreditoImposta.xaml
    /// </summary>
    public partial class WPFIvaPeriodicaCreditoImposta : Window {
        private IvaPeriodica.VVModel.IvaPeriodicaVVM model = null;

        public WPFIvaPeriodicaCreditoImposta() {
        }

        public WPFIvaPeriodicaCreditoImposta(IvaPeriodica.VVModel.IvaPeriodicaVVM model) {
            InitializeComponent();
            this.model = model;
            DataContext = model;

		}

		/// <summary>
		/// Hides Window.ShowDialog with a void method. It calls the base version and drops its bool
		/// result, so callers that hold this type get no dialog result.
		/// </summary>
		public void ShowDialog() {
            base.ShowDialog();
        }
        private void Window_Loaded(object sender, RoutedEventArgs e) {
		}

        private void btnEsci_Click(object sender, RoutedEventArgs e) => Close();

        private void lstCreditiImposta_MouseDoubleClick(object sender, MouseButtonEventArgs e) {

        }

		/// <summary>
		/// Does the same as btnEsci_Click: it closes the window without touching the model.
		/// </summary>
		private void btnConferma_Click(object sender, RoutedEventArgs e) => Close();

	}
}
