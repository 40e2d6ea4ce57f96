/*
 * Edits charge-point types through the shared RisorseVVM. The new, update and delete buttons and a
 * double-click to edit all call the model. Loading the control refreshes the list and resets the
 * editing state.
 */
using Risorse.Model;
using Risorse.VVModel;
using System.Windows.Controls;
using System.Windows.Input;

namespace Risorse
{
    public partial class UCRisorseTipiPuntiAddebito : UserControl
    {
        RisorseVVM model = null;
        public UCRisorseTipiPuntiAddebito()
        {
            InitializeComponent();
        }
        public UCRisorseTipiPuntiAddebito(RisorseVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void btnNuovo_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            model.NuovoTipiPuntiAddebito();
            // Focus moves to the description box after the model creates the new entry, so the
            // user can type right away.
            txtDescrizione.Focus();
        }

        private void btnAggiorna_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            model.AggiornaTipiPuntiAddebito();
        }

        private void btnCancella_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            model.CancellaTipiPuntiAddebito();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // The "as" cast returns null when the double-click lands where no type is selected,
            // and then nothing is edited.
            var selectedPda = (listView1.SelectedItem as Model.Tipipuntiaddebito);
            if (selectedPda != null)
                model.ModificaTipiPuntiAddebito(selectedPda);
        }

        private void UserControl_Loaded(object sender, System.Windows.RoutedEventArgs e)
        {
            model.CaricaListaTipiPuntiAddebito();
            // Runs after the list reload, so the control opens with no current type and editing
            // turned off.
            model.TipiPuntiAddebitoCorrente = null;
            model.swModificabile = false;
        }
    }
}
