/*
 * Maintenance form bound to the shared model. Its only action asks the model for an intervention
 * on the current LFMCorrente entry.
 */
using Controlli;
using HouseKeeping.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace HouseKeeping

{
    public partial class UCHouseKeepingManutenzione : UserControl
    {
        HouseKeepingVVM model = null;

        public UCHouseKeepingManutenzione()
        {
            InitializeComponent();
        }

        public UCHouseKeepingManutenzione(HouseKeepingVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }
        private void btnIntervento_Click(object sender, RoutedEventArgs e)
        {
            // Nothing happens while the current entry's Id is 0. For any other Id,
            // InterventoManutenzione is called with the code "I".
            if (model.LFMCorrente.Id == 0) return;
            model.InterventoManutenzione("I");
        }

    }
}
