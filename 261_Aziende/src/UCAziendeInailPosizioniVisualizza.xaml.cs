/*
 * Code-behind for a list panel that works like the yearly one. On load it hides Pannello, stores
 * its height and has the model run CaricaDatiAziendeInailPosizioni. A double-click goes to
 * VediPageAziendeInailPosizioni.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Aziende
{
    /// <summary>
    /// Logica di interazione per UCAziendeInailPosizioniVisualizza.xaml
    /// </summary>
    public partial class UCAziendeInailPosizioniVisualizza : UserControl
    {
        Aziende.VVModel.AziendeVVM model = null;

        public UCAziendeInailPosizioniVisualizza()
        {
            InitializeComponent();
        }

        public UCAziendeInailPosizioniVisualizza(Aziende.VVModel.AziendeVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.VediPageAziendeInailPosizioni();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.Pannello.Visibility = Visibility.Collapsed;
            model.AltezzaPannello = this.Height;
            model.CaricaDatiAziendeInailPosizioni();
            // This is set after the load, so whatever CaricaDatiAziendeInailPosizioni leaves in
            // StackPanelBoolProperty ends up false.
            model.StackPanelBoolProperty = false;
        }
    }
}
