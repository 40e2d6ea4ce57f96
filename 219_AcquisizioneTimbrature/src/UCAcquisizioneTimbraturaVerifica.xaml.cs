/*
 * Binds a view to the shared AcquisizioneTimbratureVVM and turns a double-click on its list into a
 * call to CancellaTimbraturaVerifica.
 */
using AcquisizioneTimbrature.VVModel;
using Controlli;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace AcquisizioneTimbrature
{
  /// <summary>
  /// Logica di interazione per UCAcquisizioneTimbraturaVerifica.xaml
  /// </summary>
  public partial class UCAcquisizioneTimbratureVerifica : System.Windows.Controls.UserControl
  {
    AcquisizioneTimbratureVVM model = null;
    public UCAcquisizioneTimbratureVerifica()
    {
      InitializeComponent();
    }
    public UCAcquisizioneTimbratureVerifica(AcquisizioneTimbratureVVM model)
    {
      InitializeComponent();
      this.model = model;
      DataContext = this.model;
    }
    /// <summary>
    /// This needs the constructor that sets model. Which entry is removed is decided inside
    /// CancellaTimbraturaVerifica, not from the event arguments.
    /// </summary>
    private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
    {
      model.CancellaTimbraturaVerifica();
    }
  }
}
