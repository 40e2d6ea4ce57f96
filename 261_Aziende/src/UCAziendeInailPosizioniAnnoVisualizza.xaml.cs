/*
 * Code-behind for a list panel whose data the model loads through
 * CaricaDatiAziendeInailPosizioniAnni. A double-click on the list hands control to
 * VediPageAziendeInailPosizioniAnni, without checking the selection here.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Aziende
{
    /// <summary>
    /// Logica di interazione per UCAziendeInailPosizioniAnnoVisualizza.xaml
    /// </summary>
    public partial class UCAziendeInailPosizioniAnnoVisualizza : UserControl
    {
        Aziende.VVModel.AziendeVVM model = null;

        public UCAziendeInailPosizioniAnnoVisualizza()
        {
            InitializeComponent();
        }

        public UCAziendeInailPosizioniAnnoVisualizza(Aziende.VVModel.AziendeVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.VediPageAziendeInailPosizioniAnni();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // On load it first hides the model's Pannello, then records this panel's height, and
            // only then asks for data. The list is reloaded each time the control raises Loaded.
            model.Pannello.Visibility = Visibility.Collapsed;
            model.AltezzaPannello = this.Height;
            model.CaricaDatiAziendeInailPosizioniAnni();

        }
    }
}
