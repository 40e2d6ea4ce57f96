/*
 * Modal cost-centre chooser; its OK button sets DialogResult to true, which
 * CentroCostoCodiceOrario takes as confirmation.
 */
using System.Windows;

namespace CodiciOrario
{
	public partial class WCodiciOrarioCentroCostoScelta : Window
	{
		public WCodiciOrarioCentroCostoScelta()
		{
			InitializeComponent();
		}
        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            this.DialogResult = true;
            this.Close();
        }
    }
}
