using Libreria;
using Accise.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace Accise
  {
  /// <summary>
  /// Logica di interazione per UCAcciseTabelle.xaml
  /// </summary>
  public partial class UCAcciseTabelle : UserControl
    {
    private AcciseVVM model = null;
    public UCAcciseTabelle()
      {

      }

    /// <summary>
    /// Registers itself on the model as UCAT; several table screens share one AcciseVVM, so each
    /// must be built with it.
    /// </summary>
    public UCAcciseTabelle(AcciseVVM model)
      {
      InitializeComponent();
      this.model = model;
      // Registered before the binding selects the current table, whose editor goes into this grid.
      model.UCAT = this;
      DataContext = this.model;
      }

    private void UserControl_Loaded( object sender, RoutedEventArgs e)
      {

      }

    private void btnEsci_Click(object sender, RoutedEventArgs e)
      {
      InfoGlobali.ChiudiPagina("Accise");
      }

    private void btnAggiorna_Click(object sender, RoutedEventArgs e)
      {
      model.AggiornaTabella();
      }

    /// <summary>
    /// Every selection change reloads the shown table through the model, including changes made
    /// from code.
    /// </summary>
    private void cmbTipoTabella_SelectionChanged( object sender, SelectionChangedEventArgs e )
      {
      model.VisualizzaTabella();
      }

    }
  }
