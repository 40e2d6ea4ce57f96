/*
 * Screen that sets the default preparation for rooms. Changing the cboSR selection reloads the
 * room list through the model, and Aggiorna hands saving to the model. Applica copies the chosen
 * preparation onto the selected rows.
 */
using Controlli;
using HouseKeeping.Model;
using HouseKeeping.VVModel;
using System.Windows.Controls;

namespace HouseKeeping

{
    public partial class UCHouseKeepingDefaultCamere : UserControl
    {
        HouseKeepingVVM model = null;
        public UCHouseKeepingDefaultCamere()
        {
            InitializeComponent();
        }

        public UCHouseKeepingDefaultCamere(HouseKeepingVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void cboSR_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            model.CaricaCamereDefault();
        }
        private void Aggiorna_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            model.AggiornaCamereDefault();
        }

        private void Applica_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            // Nothing happens unless a preparation is chosen and at least one row is selected.
            if(model.PreparazioneCorrente == null || listView1.SelectedItems.Count == 0)
                return;

            // Each selected Risorse gets the preparation's Id. For example, three selected rooms
            // with preparation Id 5 all get IdAnnotazioni 5. Only the row objects change here; no
            // model method is called.
            foreach(Risorse risorse in listView1.SelectedItems)
                risorse.IdAnnotazioni = model.PreparazioneCorrente.Id;
        }
    }
}
