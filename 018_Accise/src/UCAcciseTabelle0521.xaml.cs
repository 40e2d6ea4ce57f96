using Libreria;
using LibreriaMagazzino.Model;
using Accise.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace Accise
  {
  /// <summary>
  /// Logica di interazione per UCAcciseTabelle0521.xaml
  /// </summary>
  public partial class UCAcciseTabelle0521 : UserControl
    {
    private AcciseVVM model = null;
    public UCAcciseTabelle0521()
      {

      }

    /// <summary>
    /// Unlike the general tables screen, this one does not register itself on the model.
    /// </summary>
    public UCAcciseTabelle0521(AcciseVVM model)
      {
      InitializeComponent();
      this.model = model;
      DataContext = this.model;
      }

    private void UserControl_Loaded( object sender, RoutedEventArgs e)
      {
      // The import button is shown only in debug mode; Hidden still keeps bridator row's space.
      if (InfoGlobali.ModalitaDebug) btnImport.Visibility = Visibility.Visible; else btnImport.Visibility = Visibility.Hidden;
      }

    private void btnImport_Click(object sender, RoutedEventArgs e)
      {
      model.ImportTabella();
      }
    }
  }
