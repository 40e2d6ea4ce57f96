/*
 * Code-behind for a view bound to the shared AcquisizioneTimbratureVVM. On load it fills the
 * model's ListaGPParametriTerminale, and a double-click on the list asks the model to show the
 * configuration control.
 */
using AcquisizioneTimbrature.VVModel;
using Controlli;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace AcquisizioneTimbrature
{
  /// <summary>
  /// Logica di interazione per UCAcquisizioneTimbraturaConfiguraVisualizza.xaml
  /// </summary>
  public partial class UCAcquisizioneTimbratureConfiguraVisualizza : System.Windows.Controls.UserControl
  {
    AcquisizioneTimbratureVVM model = null;
    public UCAcquisizioneTimbratureConfiguraVisualizza()
    {
      InitializeComponent();
    }
    public UCAcquisizioneTimbratureConfiguraVisualizza(AcquisizioneTimbratureVVM model)
    {
      InitializeComponent();
      this.model = model;
      DataContext = this.model;
    }
    /// <summary>
    /// Both handlers use model, which only the second constructor sets. The control to show is
    /// chosen by the model, not from the event arguments.
    /// </summary>
    private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
    {
      model.VediPageUCAcquisizioneTimbratureConfigura();
    }
    /// <summary>
    /// Loaded can fire again each time the control re-enters the visual tree, so the list is
    /// reloaded on every return.
    /// </summary>
    private void UserControl_Loaded(object sender, RoutedEventArgs e)
    {
      model.ListaGPParametriTerminale = model.CaricaListaGPParametriTerminale();
    }
  }
}
