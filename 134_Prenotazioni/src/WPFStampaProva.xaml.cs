/*
 * Opens the standard print dialog and, only when the user confirms it, prints the element wb of
 * this window as a single job.
 */
using Libreria;
using Prenotazioni.Model;
using Prenotazioni.VVModel;
using System.IO.Packaging;
using System.Windows;
using System.Windows.Controls;

namespace Prenotazioni
{
	/// <summary>
	/// Logica di interazione per WPFStampaProva.xaml
	/// </summary>
	public partial class WPFStampaProva : Window
	{

		public WPFStampaProva()
		{
			InitializeComponent();
		}

		private void Button_Click_1(object sender, RoutedEventArgs e)
		{
			PrintDialog printDialog = new PrintDialog();
			// ShowDialog returns a nullable bool, so cancelling or closing the dialog prints
			// nothing.
			if (printDialog.ShowDialog() == true)
			{
				printDialog.PrintVisual(wb, "Print the report");
			}
		}


	}
}
