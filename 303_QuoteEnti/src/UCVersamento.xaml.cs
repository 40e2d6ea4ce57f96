using System.Windows;
using System.Windows.Controls;


namespace QuoteEnti
{
  /// <summary>
  /// Logica di interazione per UCVersamento.xaml
  /// </summary>
  public partial class UCVersamento : UserControl
  {
    /// <summary>
    /// Used as the layout template for each payment slip that the view model prints.
    /// </summary>
    public UCVersamento()
    {
      InitializeComponent();
    }
  }
}
