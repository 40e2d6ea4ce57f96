/*
 * List of Cameriere records bound to the shared model. A double click makes the selected row the
 * model's current Cameriere and asks the model for the detail screen. Nuovo and Esci are passed
 * straight to model methods.
 */
using Controlli;
using HouseKeeping.Model;
using HouseKeeping.VVModel;
using System.Windows.Controls;
using System.Windows.Input;


namespace HouseKeeping

{
    public partial class UCHouseKeepingCameriereVisualizza : UserControl
    {
        HouseKeepingVVM model = null;

        public UCHouseKeepingCameriereVisualizza()
        {
            InitializeComponent();
        }

        public UCHouseKeepingCameriereVisualizza(HouseKeepingVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // The row is stored before VediPageCameriera is called, so the detail screen can read
            // it from the model. The "as" cast yields null when no Cameriere row is selected.
            model.CamerieraCorrente = listView1.SelectedItem as Cameriere;
            model.VediPageCameriera();
        }

        private void btnNuovo_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            model.HouseKeepingCameriereNuovo();
        }

        private void btnEsci_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            model.EsciPageInterna();
        }
    }
}
