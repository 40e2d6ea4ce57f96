/*
 * Code-behind for the editing page of a single cancellation method, bound to the shared
 * CancellationPolicyVVM. The list screen sets MetodoCorrente before calling VediPageMetodo. The
 * save, delete and exit buttons here call AggiornaMetodo, CancellaMetodo and EsciPage on the
 * model.
 */
using System.Windows;
using System.Windows.Controls;
using CancellationPolicy.Model;
using CancellationPolicy.VVModel;

namespace CancellationPolicy
{
  /// <summary>
  /// UCCancellationPolicyMetodo.xaml에 대한 상호 작용 논리
  /// </summary>
  public partial class UCCancellationPolicyMetodo : UserControl
  {
    CancellationPolicyVVM model = null;
    public UCCancellationPolicyMetodo()
    {
      this.InitializeComponent();
    }

    public UCCancellationPolicyMetodo(CancellationPolicyVVM model)
    {
      this.InitializeComponent();
      this.model = model;
      this.DataContext = model;
    }

    private void UserControl_Loaded(object sender, RoutedEventArgs e)
    {
      // Puts the cursor in the description field as soon as the page is shown.
      this.txtDescrizione.Focus();
    }

    private void BtnAggiorna_Click(object sender, RoutedEventArgs e)
    {
      model.AggiornaMetodo();
    }

    private void BtnCancella_Click(object sender, RoutedEventArgs e)
    {
      model.CancellaMetodo();
    }

    private void BtnEsci_Click(object sender, RoutedEventArgs e)
    {
      model.EsciPage();
    }
    private void cmbAnticipi_SelectionChanged(object sender, SelectionChangedEventArgs e)
    {
    }
  }
}
