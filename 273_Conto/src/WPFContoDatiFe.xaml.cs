/*
 * A dialog for the electronic invoice data of the current bill, bound to the shared ContoVVM.
 * Changing the section enables or disables the order, CUP and CIG fields.
 */
using System.Windows;
using System.Windows.Controls;

using Conto.VVModel;

namespace Conto
{
  public partial class WPFContoDatiFe : Window
  {
    private ContoVVM model = null;
    public WPFContoDatiFe()
    {
      InitializeComponent();
    }

    public WPFContoDatiFe(ContoVVM model)
    {
      InitializeComponent();
      this.model = model;
      this.DataContext = model;
    }

    private void btnOK_Click(object sender, RoutedEventArgs e)
    {
      // Setting DialogResult to true tells the caller of ShowDialog that the data was confirmed.
      DialogResult = true;
      this.Close();
    }

    private void Window_Loaded(object sender, RoutedEventArgs e)
    {
      txtRiferimento.Focus();
    }

    private void cmbSezione_SelectionChanged(object sender, SelectionChangedEventArgs e)
    {
      // With no DatiFeDoc, the three fields keep their current enabled state.
      if (model.CassaCorrente.DatiFeDoc != null)
      {
        // Section "BO" disables the three reference fields, and any other value enables them.
        if (model.CassaCorrente.DatiFeDoc.Sezione == "BO")
        {
          txtCommessaConvenzione.IsEnabled = false;
          txtCUP.IsEnabled = false;
          txtCIG.IsEnabled = false;
        }
        else
        {
          txtCommessaConvenzione.IsEnabled = true;
          txtCUP.IsEnabled = true;
          txtCIG.IsEnabled = true;
        }
      }
    }
  }
}
