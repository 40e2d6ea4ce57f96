/*
 * Code-behind for a WPF window that shows an IvaPeriodicaVVM through its DataContext, opens
 * centred on the screen and closes when OK is clicked.
 */
using System.Windows;
using System.Windows.Controls;


namespace IvaPeriodica {
	/// <summary>
	/// Logica di interazione per WPFIvaPeriodicaTelematico.xaml
	/// </summary>
	public partial class WPFIvaPeriodicaTelematico : Window {
		IvaPeriodica.VVModel.IvaPeriodicaVVM model;
		public WPFIvaPeriodicaTelematico() {
		}

		public WPFIvaPeriodicaTelematico(VVModel.IvaPeriodicaVVM model) {
			InitializeComponent();
			this.model = model;
			DataContext = model;
			// Set in code inside this constructor, so centring applies only when the window is
			// built with a model.
			WindowStartupLocation = WindowStartupLocation.CenterScreen;
		}

		private void OK_Click(object sender, RoutedEventArgs e) => Close();
	}
}
