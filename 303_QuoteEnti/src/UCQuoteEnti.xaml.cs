/*
 * Binds itself to the QuoteEntiVVM it is given and forwards its two buttons to it: one prints
 * through Stampa, the other closes the page through Esci.
 */
using QuoteEnti.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace QuoteEnti
{
  /// <summary>
  /// Logica di interazione per UCQuoteEnti.xaml
  /// </summary>
  public partial class UCQuoteFondo : System.Windows.Controls.UserControl
  {
    private QuoteEntiVVM model = null;
    public UCQuoteFondo( QuoteEntiVVM model )
    {
      InitializeComponent();
      this.model = model;
      this.DataContext = this.model;
    }

    private void Button_Click( object sender, RoutedEventArgs e )
    {
      model.Stampa();
    }

    private void Button_Click_1( object sender, RoutedEventArgs e )
    {
      model.Esci();
    }
  }

}
