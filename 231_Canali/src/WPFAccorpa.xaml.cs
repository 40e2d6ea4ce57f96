/*
 * Modal merge dialog bound to the shared CanaliVVM and centered on screen. OK closes it and keeps
 * the ticks on ListaAccorpabili; Annulla clears every tick first, so Accorpa finds nothing
 * selected and stops.
 */
using Canali.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace Canali
{
    /// <summary>
    /// Interaction logic for WPFAccorpa.xaml
    /// </summary>
    public partial class WPFAccorpa : Window
    {
        CanaliVVM model;
        public WPFAccorpa(CanaliVVM model)
        {
            InitializeComponent();

            this.model = model;
            DataContext = model;
            WindowStartupLocation = WindowStartupLocation.CenterScreen;
        }

        private void OK_Click(object sender, RoutedEventArgs e)
        {
            Close();
        }

        private void Annulla_Click(object sender, RoutedEventArgs e)
        {
            foreach (var item in model.ListaAccorpabili) item.Selezionato = false;
            Close();
        }
    }

}
