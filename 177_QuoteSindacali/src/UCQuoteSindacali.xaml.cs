/*
 * Code-behind of the dues control: it sets the view model it receives as DataContext and routes
 * the button click to Esci.
 */
using QuoteSindacali.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace QuoteSindacali
{
  /// <summary>
  /// Logica di interazione per UCQuoteSindacali.xaml
  /// </summary>
  public partial class UCQuoteSindacali : UserControl
  {
    private QuoteSindacaliVVM model = null;

    public UCQuoteSindacali(QuoteSindacaliVVM model)
    {
      InitializeComponent();

      this.model = model;

      this.DataContext = model;


    }

    private void Button_Click(object sender, RoutedEventArgs e)
    {
      model.Esci();
    }
  }
}
