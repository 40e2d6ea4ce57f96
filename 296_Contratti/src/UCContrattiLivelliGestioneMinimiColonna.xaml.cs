using System.Windows;
using System.Windows.Controls;
using Contratti.VVModel;


namespace Contratti
{
	public partial class UCContrattiLivelliGestioneMinimiColonna : UserControl
	{
		/// <summary>
		/// Keeps no model reference; bridator DataContext is inherited from the element that hosts it.
		/// </summary>
		public UCContrattiLivelliGestioneMinimiColonna()
		{
			this.InitializeComponent();
		}
	}
}
