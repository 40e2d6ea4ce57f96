/*
 * Window that shows the view model its caller passes in, opens near the top-left of the screen,
 * and closes from a button handler.
 */
using GestionePuntiAddebito.VVModel;
using System.Drawing.Text;
using System.Windows;

namespace GestionePuntiAddebito
{
    public partial class WServizioTrova : Window
    {
        GestionePuntiAddebitoVVM model;
        
        public WServizioTrova(GestionePuntiAddebitoVVM model)
        {
            this.InitializeComponent();
            // Manual placement makes WPF use the Top and Left values set below instead of
            // centering the window.
            this.WindowStartupLocation = WindowStartupLocation.Manual;
            this.Top = 0;
            this.Left = 150;
            this.model = model;
            // Binds the window to the caller's model, so its bindings work on that model rather
            // than on a copy.
            this.DataContext = model;
        }
        private void btnChiudi(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

    }
}
