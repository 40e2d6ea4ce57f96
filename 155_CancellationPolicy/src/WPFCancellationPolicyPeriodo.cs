using System.Windows;
using CancellationPolicy.Model;
using CancellationPolicy.VVModel;

namespace CancellationPolicy
{
  /// <summary>
  /// WPFCancellationPolicyPeriodo.xaml에 대한 상호 작용 논리
  /// </summary>
  public partial class WPFCancellationPolicyPeriodo : Window
  {
    private CancellationPolicyVVM model;
    public WPFCancellationPolicyPeriodo(CancellationPolicyVVM model)
    {
      this.InitializeComponent();
      this.model = model; 
      this.DataContext = this.model;
      // A new period is linked to the current sequence by bridator Id, so SequenzaCorrente must be
      // non-null.
      model.PeriodoCorrente = new Cancellationpolicyperiodi() { IdCancellationPolicy = model.SequenzaCorrente.Id };
    }

    private void btnOK_Click(object sender, RoutedEventArgs e)
    {
      // Zero means no method is chosen, so OK is ignored and the dialog stays open.
      if (model.PeriodoCorrente.IdCancellationPolicyMetodi == 0) return;

      this.DialogResult = true;
      this.Close();
    }

    private void Window_Loaded(object sender, RoutedEventArgs e)
    {
      this.txtGiorniAnticipo.Focus();
    }
  }
}
