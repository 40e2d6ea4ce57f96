/*
 * Code-behind for the policy list screen, where every user action is forwarded to the shared
 * CancellationPolicyVVM, which is also the DataContext read by the XAML bindings. Double-clicking
 * a sequence or a method first stores the selected item in the model, then asks the model to open
 * the matching page. The Loaded event and both states of cbObsoleti reload the list through
 * CaricaCancellationPolicy.
 */
using System.Windows;
using System.Windows.Controls;
using CancellationPolicy.Model;
using CancellationPolicy.VVModel;

namespace CancellationPolicy
{
  /// <summary>
  /// UCCancellationPolicy.xaml에 대한 상호 작용 논리
  /// </summary>
  public partial class UCCancellationPolicy : UserControl
  {
    CancellationPolicyVVM model = null;
    public UCCancellationPolicy()
    {
      this.InitializeComponent();
    }
    public UCCancellationPolicy(CancellationPolicyVVM model)
    {
      this.InitializeComponent();
      this.model = model;
      this.DataContext = model;
    }

    private void listView1_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
    {
      // With no selection nothing changes; the as-cast also yields null if the selected item is
      // not a Cancellationpolicy.
      if (listView1.SelectedItem == null) return;

      model.SequenzaCorrente = listView1.SelectedItem as Cancellationpolicy;
      model.VediPageSequenza();
    }

    private void UserControl_Loaded(object sender, RoutedEventArgs e)
    {
      model.CaricaCancellationPolicy();
    }

    private void NuovoMetodo_Click(object sender, RoutedEventArgs e)
    {
      model.NuovoMetodo();
    }

    private void listView2_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
    {
      if (listView2.SelectedItem == null) return;

      // Same rule as for sequences: set the current method before opening bridator page.
      model.MetodoCorrente = listView2.SelectedItem as Cancellationpolicymetodi;
      model.VediPageMetodo();
    }

    private void NuovaSequenza_Click(object sender, RoutedEventArgs e)
    {
      model.NuovaSequenza();
    }

    private void Esci_Click(object sender, RoutedEventArgs e)
    {
      model.Esci();
    }

    private void cbObsoleti_Checked(object sender, RoutedEventArgs e)
    {
      model.CaricaCancellationPolicy();
    }

    /// <summary>
    /// Checking and unchecking both trigger the same full reload.
    /// </summary>
    private void cbObsoleti_Unchecked(object sender, RoutedEventArgs e)
    {
      model.CaricaCancellationPolicy();
    }
  }
}
