/*
 * Modal window bound to the shared StruttureRicettiveVVM; the caller saves the structure only when
 * ShowDialog reports true.
 */
using StruttureRicettive.VVModel;
using System.Windows;
using System.Windows.Controls;


namespace StruttureRicettive
{
    /// <summary>
    /// Logica di interazione per WPFStruttureRicettiveTwilio.xaml
    /// </summary>
    public partial class WPFStruttureRicettiveTwilio : Window
    {
      private StruttureRicettiveVVM model = null;

      public WPFStruttureRicettiveTwilio(StruttureRicettiveVVM model)
      {
        InitializeComponent();
        this.model = model;
        
        this.DataContext = model;
      }

      private void btnAggiorna_Click(object sender, RoutedEventArgs e)
      {
        // Setting DialogResult to true is what makes ShowDialog return true to the caller; the
        // cancel button closes without it.
        DialogResult = true;
        Close();
      }

      private void btnAnnull_Click(object sender, RoutedEventArgs e)
      {
        Close();
      }
    }
}
