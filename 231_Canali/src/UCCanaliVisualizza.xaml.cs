/*
 * List of channels sharing the CanaliVVM: loading the control fetches the channels from the
 * provider, and a double-click opens the edit form for the view model's CanaleCorrente.
 */
namespace Canali
{
    using Canali.VVModel;
    using System.Windows;
    using System.Windows.Controls;
    using System.Windows.Input;

    /// <summary>
    /// Logica di interazione per UCCanaliVisualizza.xaml
    /// </summary>
    public partial class UCCanaliVisualizza : UserControl
    {
        CanaliVVM model = null;
        public UCCanaliVisualizza()
        {
            InitializeComponent();
        }

        public UCCanaliVisualizza(CanaliVVM model) : this()
        {
            this.model = model;
            DataContext = model;
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.VediPageCanaliVisualizza();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Each load rebuilds ListaCanali and its collection view from the provider.
            model.CaricaCanali();
        }
    }
}
