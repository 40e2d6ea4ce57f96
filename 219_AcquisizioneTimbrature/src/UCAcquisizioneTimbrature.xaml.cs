/*
 * Main control that Page1 creates and pushes first on the model's stack. It shares the model as
 * DataContext, and reloads employees when the start-date field loses focus.
 */
using AcquisizioneTimbrature.VVModel;
using Controlli;
using System.Windows;
using System.Windows.Controls;

namespace AcquisizioneTimbrature
{
  /// <summary>
  /// Logica di interazione per UCAcquisizioneTimbrature.xaml
  /// </summary>
  public partial class UCAcquisizioneTimbrature : System.Windows.Controls.UserControl
  {
    AcquisizioneTimbratureVVM model = null;
    public UCAcquisizioneTimbrature()
    {
      InitializeComponent();
    }
    public UCAcquisizioneTimbrature(AcquisizioneTimbratureVVM model)
    {
      InitializeComponent();
      this.model = model;
      DataContext = this.model;
    }

    /// <summary>
    /// Runs on every focus loss, even when the date did not change, so CaricaDipendenti reloads
    /// each time.
    /// </summary>
    private void DataInizio_LostFocus(object sender, RoutedEventArgs e)
    {
      model.CaricaDipendenti();
    }

  }

}
