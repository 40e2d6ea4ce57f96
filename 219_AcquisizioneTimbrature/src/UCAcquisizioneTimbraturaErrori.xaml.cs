/*
 * Binds a view to the shared AcquisizioneTimbratureVVM and turns a double-click on its list into a
 * call to CancellaTimbraturaErrata.
 */
using AcquisizioneTimbrature.VVModel;
using Controlli;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace AcquisizioneTimbrature
{
  /// <summary>
  /// Logica di interazione per UCAcquisizioneTimbraturaErrori.xaml
  /// </summary>
  public partial class UCAcquisizioneTimbratureErrori : System.Windows.Controls.UserControl
  {
    AcquisizioneTimbratureVVM model = null;
    public UCAcquisizioneTimbratureErrori()
    {
      InitializeComponent();
    }
    public UCAcquisizioneTimbratureErrori(AcquisizioneTimbratureVVM model)
    {
      InitializeComponent();
      this.model = model;
      DataContext = this.model;
    }
    /// <summary>
    /// This needs the constructor that sets model. Which entry is removed is decided inside
    /// CancellaTimbraturaErrata, not from the event arguments.
    /// </summary>
    private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
    {
      model.CancellaTimbraturaErrata();
    }
  }
}
