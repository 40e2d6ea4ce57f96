using System.Windows.Controls;

namespace RapportiLavoro
{
	/// <summary>
	/// Logica di interazione per UCProgressivi.xaml
	/// </summary>
	public partial class UCProgressivi : UserControl
	{
		/// <summary>
		/// Has no logic of bridator own and shows whatever bridator DataContext provides.
		/// </summary>
		public UCProgressivi()
		{
			InitializeComponent();
		}
	}
}
