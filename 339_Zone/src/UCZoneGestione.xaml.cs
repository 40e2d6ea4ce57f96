using System.Windows;
using System.Windows.Controls;
using Zone.VVModel;

namespace Zone
{
    public partial class UCZoneGestione : UserControl
    {
        private ZoneVVM model = null;

        public UCZoneGestione(ZoneVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = this.model;
        }

        public UCZoneGestione()
        {
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // A new zone starts at the code. An existing zone's code is bridator lookup key when
            // saving, so it is locked and editing starts at the description.
            if (model.NuovoItem)
            {
                txtCodice.Focus();
            }
            else
            {
                txtCodice.IsEnabled = false;
                txtDescrizione.Focus();
            }
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }
    }
}
