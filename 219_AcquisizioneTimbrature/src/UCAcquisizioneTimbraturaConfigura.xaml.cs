/*
 * Hosts the configuration view. The parameterless constructor only loads the XAML. The other binds
 * the view to a shared AcquisizioneTimbratureVVM, so its bindings read and write that model's
 * state.
 */
using AcquisizioneTimbrature.VVModel;
using Controlli;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Threading;

namespace AcquisizioneTimbrature
{
  /// <summary>
  /// Logica di interazione per UCAcquisizioneTimbraturaConfigura.xaml
  /// </summary>
  
  public partial class UCAcquisizioneTimbratureConfigura : System.Windows.Controls.UserControl
  {
    AcquisizioneTimbratureVVM model = null;

    public UCAcquisizioneTimbratureConfigura()
    {
      InitializeComponent();
    }
    public UCAcquisizioneTimbratureConfigura(AcquisizioneTimbratureVVM model)
    {
      InitializeComponent();
      this.model = model;
      DataContext = this.model;
    }
  }
}
