/*
 * Enables the Controlli text boxes directly inside the panel corpo only while the week-type combo
 * box's selected value is "A", and disables them for any other value.
 */
using System.Windows;
using System.Windows.Controls;

namespace RapportiLavoro
{
	/// <summary>
	/// Logica di interazione per UCOrarioLavoro.xaml
	/// </summary>
	public partial class UCDistribuzioneOraria : UserControl
	{
		public UCDistribuzioneOraria()
		{
			InitializeComponent();
		}

		private void ComboBox_SelectionChanged(object sender, SelectionChangedEventArgs e)
		{
			// With no selected value the fields keep their current enabled state.
			if (cmbtipisettimana.SelectedValue == null) return;
			if (cmbtipisettimana.SelectedValue.ToString() == "A") AbilitaCampi(true); else AbilitaCampi(false);
		}

		private void AbilitaCampi(bool abilita)
		{
			// Only direct children are scanned, so nested text boxes are not affected.
			foreach (UIElement ctrl in corpo.Children)
			{
				if (ctrl is Controlli.TextBox)
					ctrl.IsEnabled = abilita;
			}
		}
	}
}
