/*
 * Lists the hotel references through the shared CtrHotelVVM. On load, the list is refreshed, the
 * model's panel is collapsed and the search field gets focus. A double click on the list leaves it
 * to the model to open the detail page.
 */
using System.Windows;
using System.Windows.Controls;
using Libreria;
using CtrHotel.Model;
using System.Windows.Input;
using Controlli;
using CtrHotel.VVModel;

namespace CtrHotel
{
    /// <summary>
    /// Logica di interazione per UCCtrHotelRiferimentiVisualizza.xaml
    /// </summary>
    public partial class UCCtrHotelRiferimentiVisualizza : System.Windows.Controls.UserControl
    {
        private CtrHotelVVM model = null;
        public UCCtrHotelRiferimentiVisualizza()
        {
            InitializeComponent();
        }

        public UCCtrHotelRiferimentiVisualizza(CtrHotelVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void listView1_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            model.VediPageCtrHotelRiferimentiVisualizza();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.CaricaCtrHotelRiferimenti();
            // The detail view shows this same Pannello, so it is hidden again whenever the list is
            // shown.
            model.Pannello.Visibility = Visibility.Collapsed;
            txtRiferimento.Focus();
        }
    }
}
