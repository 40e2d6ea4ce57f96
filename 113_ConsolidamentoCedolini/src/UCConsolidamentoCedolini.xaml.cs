/*
 * Hosts the consolidation form bound to the VVM it receives and forwards two view events to it.
 * Loading the control fetches ListaSelezioniAnagrafiche. A combo box selection change reloads
 * companies for StudioFiltro, and CaricaAziende skips that while no studio is set.
 */
using ConsolidamentoCedolini.VVModel;
using Controlli;
using System.Windows;
using System.Windows.Controls;
using static ConsolidamentoCedolini.VVModel.ConsolidamentoCedoliniVVM;

namespace ConsolidamentoCedolini
{
  /// <summary>
  /// Usercontrol per la gestione del Consolidamento Cedolini
  /// </summary>
  public partial class UCConsolidamentoCedolini : UserControl
  {
    ConsolidamentoCedoliniVVM model = null;
    public UCConsolidamentoCedolini(ConsolidamentoCedoliniVVM model)
    {
      InitializeComponent();
      this.model = model;
      this.DataContext = model;
    }

    private void ComboBox_SelectionChanged(object sender, SelectionChangedEventArgs e)
    {
      model.CaricaAziende();
    }

    private void UserControl_Loaded(object sender, RoutedEventArgs e)
    {
      model.CaricaSelezioniAnagrafiche();
    }
  }
}
