/*
 * Code-behind for a print-options panel bound to the shared AcciseVVM, which also keeps a
 * reference back to it as UCAS. The print button calls model.Stampe, exit closes the "Accise"
 * page, and the print-type combo adjusts the model's flags when it loses focus.
 */
using Libreria;
using Accise.VVModel;
using System.Windows;
using System.Windows.Controls;


namespace Accise
  {
  /// <summary>
  /// Logica di interazione per UCAcciseStampe.xaml
  /// </summary>
  public partial class UCAcciseStampe : UserControl
    {
    private AcciseVVM model = null;
    public UCAcciseStampe()
      {

      }

    public UCAcciseStampe(AcciseVVM model)
      {
      InitializeComponent();
      this.model = model;
      DataContext = this.model;
      model.UCAS = this;
      }

    private void UserControl_Loaded( object sender, RoutedEventArgs e)
      {

      }

    private void btnEsci_Click(object sender, RoutedEventArgs e)
      {
      InfoGlobali.ChiudiPagina("Accise");
      }

    private void btnStampa_Click(object sender, RoutedEventArgs e)
      {
      model.Stampe();
      }
    private void ComboBox_LostFocus(object sender, RoutedEventArgs e)
      {
      // Type "DD" turns swRG off and forces StampaTotaliRG and StampaIgp to "T". Any other type
      // only turns swRG back on and leaves those two values as they were.
      if (model.StampaTipo == "DD")
        {
        model.swRG = false;
        model.StampaTotaliRG = "T";
        model.StampaIgp = "T";
        }
      else model.swRG = true;
      }
    }
  }
