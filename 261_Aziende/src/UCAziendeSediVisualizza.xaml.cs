/*
 * Code-behind for a list panel backed by AziendeVVM. Each load records the panel height and has
 * the model refill its data with CaricaDatiAziendeSedi. A double-click hands over to
 * VediPageAziendeSedi, and the button closes through ChiudiPage.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Aziende
{
    /// <summary>
    /// Logica di interazione per UCAziendeSediVisualizza.xaml
    /// </summary>
    public partial class UCAziendeSediVisualizza : UserControl
    {
        Aziende.VVModel.AziendeVVM model = null;

        public UCAziendeSediVisualizza()
        {
            InitializeComponent();
        }

        public UCAziendeSediVisualizza(Aziende.VVModel.AziendeVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.VediPageAziendeSedi();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Unlike the Inail list panels, this one leaves Pannello's visibility alone on load.
            model.AltezzaPannello = this.Height;
            model.CaricaDatiAziendeSedi();
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            model.ChiudiPage();
        }

    }
}
