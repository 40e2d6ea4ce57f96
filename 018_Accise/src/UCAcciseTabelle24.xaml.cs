/*
 * Code-behind for a table list bound to the shared AcciseVVM. The import button calls
 * model.ImportTabella, and double-clicking a row passes the selected Tabelleaccise to
 * model.CompatibilitaTaglio.
 */
using Libreria;
using LibreriaMagazzino.Model;
using Accise.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Accise
  {
  /// <summary>
  /// Logica di interazione per UCAcciseTabelle24.xaml
  /// </summary>
  public partial class UCAcciseTabelle24 : UserControl
    {
    private AcciseVVM model = null;
    public UCAcciseTabelle24()
      {

      }

    public UCAcciseTabelle24(AcciseVVM model)
      {
      InitializeComponent();
      this.model = model;
      DataContext = this.model;
      }

    private void UserControl_Loaded( object sender, RoutedEventArgs e )
      {

      }

    private void btnImport_Click( object sender, RoutedEventArgs e )
      {
      model.ImportTabella();
      }

    private void lstTabella_MouseDoubleClick( object sender, MouseButtonEventArgs e )
      {
      // With no row selected the model receives null. The cast throws if the selected item is of
      // another type.
      model.CompatibilitaTaglio( (Tabelleaccise)lstTabella.SelectedItem );
      }

    }
  }
