/*
 * Modal dialog bound to the shared view model. Its ShowDialog reports which button ended it.
 */
using Controlli;
using System.Windows;
using System.Windows.Controls;

namespace RapportiLavoro.VVModel
{
	public partial class WpfProroga : Window
	{
        private bool esito;
        private VVModel.RapportiLavoroVVM model;

        public WpfProroga(VVModel.RapportiLavoroVVM model)
		{
			InitializeComponent();
            this.model = model;
            // Bindings edit the view model directly, so changes persist whatever the outcome.
            DataContext = model;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            esito = true;
            Close();
        }

        public new bool ShowDialog()
        {
            // esito stays false unless Button_Click ran before the window closed.
            base.ShowDialog();
            return esito;
        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            // This handler does not close the window.
            esito = false;
        }
    }
}
