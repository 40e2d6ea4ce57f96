/*
 * Dialog window whose XAML bindings run against a VenditabancoVVM; it focuses cmbPostazione when
 * loaded and closes with a true result when OK is clicked.
 */
using System.Windows;
using System.Windows.Controls;
using Venditabanco.VVModel;
using Controlli;


namespace Venditabanco
{
	public partial class WPFVenditabancoUsername : Window
	{
        private VenditabancoVVM model=null;
		public WPFVenditabancoUsername()
		{
		}

        public WPFVenditabancoUsername(VenditabancoVVM model)
        {       
            this.InitializeComponent();
           
            this.model = model;
			// Bindings in the XAML resolve against the passed model, so values chosen in the
			// dialog go to that model.
			this.DataContext = model;
		}

        private void Window_Loaded(object sender, RoutedEventArgs e)
		{
			this.cmbPostazione.Focus();
		}
		private void btnOk_Click(object sender, RoutedEventArgs e)
		{
			// A true DialogResult makes the caller's ShowDialog return true, telling it to use the
			// model's values.
			this.DialogResult = true;
			this.Close();
		}

    }
}
