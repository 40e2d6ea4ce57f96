/*
 * Code-behind for a table view bound to the shared AcciseVVM. On load it shows the import button
 * only in debug mode and has the model fill treeView1; the import button calls
 * model.ImportTabella.
 */
using Libreria;
using LibreriaMagazzino.Model;
using Accise.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace Accise
  {
  /// <summary>
  /// Logica di interazione per UCAcciseTabelle20.xaml
  /// </summary>
  public partial class UCAcciseTabelle20 : UserControl
    {
    private AcciseVVM model = null;
    public UCAcciseTabelle20()
      {

      }

    public UCAcciseTabelle20(AcciseVVM model)
      {
      InitializeComponent();
      this.model = model;
      DataContext = this.model;
      }

    private void UserControl_Loaded( object sender, RoutedEventArgs e)
      {
      if (InfoGlobali.ModalitaDebug) btnImport.Visibility = Visibility.Visible; else btnImport.Visibility = Visibility.Hidden;
      // This runs on every Loaded event, so the model refills the tree each time the control is
      // loaded.
      model.CaricaTreeView(treeView1);
      }

    private void btnImport_Click(object sender, RoutedEventArgs e)
      {
      model.ImportTabella();
      }

    }
  }
