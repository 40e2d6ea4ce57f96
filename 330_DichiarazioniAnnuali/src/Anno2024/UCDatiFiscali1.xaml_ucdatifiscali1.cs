using Main;
using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2024 {
	/// <summary>
	/// Interaction logic for UCDatiFiscali1.xaml
	/// </summary>
	public partial class UCDatiFiscali1 : UserControl {
		/// <summary>
		/// Builds only the XAML tree; DataContext is inherited from the parent.
		/// </summary>
		public UCDatiFiscali1() {
			InitializeComponent();
		}
	}
}
