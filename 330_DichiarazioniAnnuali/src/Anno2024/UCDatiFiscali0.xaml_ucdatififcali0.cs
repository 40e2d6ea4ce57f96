using Main;
using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2024 {
	/// <summary>
	/// Interaction logic for UCDatiFiscali0.xaml
	/// </summary>
	public partial class UCDatiFiscali0 : UserControl {
		/// <summary>
		/// Builds only the XAML tree; DataContext is inherited from the parent.
		/// </summary>
		public UCDatiFiscali0() {
			InitializeComponent();
		}
	}
}
