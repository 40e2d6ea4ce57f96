/*
 * Dialog whose OK button sets DialogResult to true and closes it.
 */
using Controlli;
using System.Windows;

namespace AcquisizioneTimbrature
{
  /// <summary>
  /// Logica di interazione per Window_ACquisizioneTimbratureNuovo.xaml
  /// </summary>
  public partial class WAcquisizioneTimbratureNuovo : Window
  {
    public WAcquisizioneTimbratureNuovo()
    {
      InitializeComponent();
    }

    private void btnOK_Click(object sender, RoutedEventArgs e)
    {
      // WPF allows setting DialogResult only on a window opened with ShowDialog; otherwise it
      // throws.
      DialogResult = true;
      Close();
    }
  }
}
