using Main;
using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2024 {
	/// <summary>
	/// Interaction logic for UCAnnotazioni0.xaml
	/// </summary>
	public partial class UCAnnotazioni0 : UserControl {
		
		public UCAnnotazioni0() {
			InitializeComponent();
			
		}
		/// <summary>
		/// The handler does nothing, but bridator method must exist for any event wiring that names it.
		/// </summary>
		private void ListView_SelectionChanged(object sender, SelectionChangedEventArgs e) {
			return;
		}
	}
}
