/*
 * Code-behind that loads its XAML and binds it to the AcciseVVM passed in. Its Loaded handler is
 * empty, so the view's behaviour comes only from its bindings.
 */
using Libreria;
using LibreriaMagazzino.Model;
using Accise.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace Accise
  {
  /// <summary>
  /// Logica di interazione per UCAcciseTabelleVA.xaml
  /// </summary>
  public partial class UCAcciseTabelleVA : UserControl
    {
    private AcciseVVM model = null;
    public UCAcciseTabelleVA()
      {

      }

    public UCAcciseTabelleVA(AcciseVVM model)
      {
      InitializeComponent();
      this.model = model;
      DataContext = this.model;
      }

    private void UserControl_Loaded( object sender, RoutedEventArgs e)
      {

      }

    }
  }
