/*
 * Window that shows a PrimanotaVVM through data binding, centred on the screen, and closes when OK
 * is pressed.
 */
using LibreriaContabilita.Model;
using Primanota.VVModel;
using System.Windows;


namespace Primanota
{
    /// <summary>
    /// Logica di interazione per WPFVisualizzaDocumento.xaml
    /// </summary>
    public partial class WPFVisualizzaDocumento : Window
    {
        private PrimanotaVVM model;

        public WPFVisualizzaDocumento()
        {
        }

		public WPFVisualizzaDocumento(PrimanotaVVM model)
		{
			InitializeComponent();

			this.model = model;
			this.DataContext = model;
			// Assigned after InitializeComponent and before the window is shown, so this placement
			// is the one applied.
			this.WindowStartupLocation = WindowStartupLocation.CenterScreen;
		}

		private void OK_Click(object sender, RoutedEventArgs e)
		{
			this.Close();
		}
	}
}
