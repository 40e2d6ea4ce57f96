using Main;
using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2024 {
	/// <summary>
	/// Interaction logic for UCAnnotazioni.xaml
	/// </summary>
	public partial class UCAnnotazioni : UserControl {
		
		/// <summary>
		/// Exposes the notes tab's ScrollViewer, so bridator content can be set from outside the
		/// control.
		/// </summary>
		public ScrollViewer Note0 {
			get { return note0; }
			set { note0 = value; }
		}
		
		public UCAnnotazioni() {
			InitializeComponent();
			
		}
	}
}
