/*
 * Master-detail list of maintenance Housekeeping entries. Selecting a row shows its ListaDettaglio
 * in listView2, and a double click asks the model to open the maintenance detail page.
 */
using Controlli;
using HouseKeeping.Model;
using HouseKeeping.VVModel;
using System.Windows.Controls;
using System.Windows.Input;

namespace HouseKeeping

{
    public partial class UCHouseKeepingManutenzioneVisualizza : UserControl
    {
        HouseKeepingVVM model = null;

        public UCHouseKeepingManutenzioneVisualizza()
        {
            InitializeComponent();
        }

        public UCHouseKeepingManutenzioneVisualizza(HouseKeepingVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }
        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.VediPageManutenzione();
        }
        private void ListView1_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // Clearing the selection leaves listView2 showing the previous entry's details,
            // because its ItemsSource is replaced only when a row is selected.
            if (listView1.SelectedItem != null)
            {
                Housekeeping listino = listView1.SelectedItem as Housekeeping;
                listView2.ItemsSource = listino.ListaDettaglio;
            }
        }

    }
}
