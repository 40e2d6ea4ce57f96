/*
 * Code-behind for a description-table view bound to the shared AcciseVVM. The import button calls
 * model.ImportTabella, and its visibility depends on debug mode and the current TipoTabella.
 */
using Libreria;
using LibreriaMagazzino.Model;
using Accise.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace Accise
  {
  /// <summary>
  /// Logica di interazione per UCAcciseTabelleDescrizione.xaml
  /// </summary>
  public partial class UCAcciseTabelleDescrizione : UserControl
    {
    private AcciseVVM model = null;
    public UCAcciseTabelleDescrizione()
      {

      }

    public UCAcciseTabelleDescrizione(AcciseVVM model)
      {
      InitializeComponent();
      this.model = model;
      DataContext = this.model;
      }

    private void UserControl_Loaded( object sender, RoutedEventArgs e)
      {
      if (InfoGlobali.ModalitaDebug) btnImport.Visibility = Visibility.Visible; else btnImport.Visibility = Visibility.Hidden;
      // This check runs after the debug check and overrides it: for TipoTabella "TP" or "TO" the
      // import button stays hidden even in debug mode.
      if (model.TipoTabella == "TP" || model.TipoTabella == "TO") btnImport.Visibility = Visibility.Hidden;
      }

    private void btnImport_Click(object sender, RoutedEventArgs e)
      {
      model.ImportTabella();
      }

    }
  }
