/*
 * Host page that builds the data provider and the shared view model, then shows the settings
 * control. That control is pushed first onto a screen stack with an initial capacity of 20, which
 * later screens use to navigate.
 */
using DGParcellazione.DataAccess;
using DGParcellazione.VVModel;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;

namespace DGParcellazione
{
  /// <summary>
  ///   Logica di interazione per Page.xaml
  /// </summary>
  public partial class Page1 : Page
  {
    private DGParcellazioneVVM model = null;
    public Page1 ()
    {
      this.InitializeComponent ();
      DGParcellazioneProvider provider = new DGParcellazioneProvider ();
      model = new DGParcellazioneVVM (provider);
      UCDGParcellazione UC1 = new UCDGParcellazione (model);
      this.model.ListaUC = new Stack<UserControl> (20);
      this.model.ListaUC.Push (UC1);
      this.zenrelorGrid1.Children.Add (UC1);
    }

  }
}
