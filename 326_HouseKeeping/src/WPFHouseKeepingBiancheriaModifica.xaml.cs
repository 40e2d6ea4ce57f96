/*
 * Dialog bound to HouseKeepingVVM for editing a linen entry; each of its two buttons closes the
 * window and then asks the view model to update or delete the entry.
 */
using HouseKeeping.Model;
using HouseKeeping.VVModel;
using System.Windows;

namespace HouseKeeping
{
    public partial class WPFHouseKeepingBiancheriaModifica : Window
    {
        HouseKeepingVVM model = null;

        public WPFHouseKeepingBiancheriaModifica(HouseKeepingVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            // The window is closed first and then the update runs; the delete handler keeps the
            // same order.
            this.Close();
            model.HouseKeepingBiancheriaAggiorna();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
            model.HouseKeepingBiancheriaCancella();
        }
    }
}
