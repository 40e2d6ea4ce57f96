/*
 * Bank-account edit form bound to the shared AziendeVVM. On load it hides the model's panel,
 * passes its height and focuses the IBAN box.
 */
using System.Windows;
using System.Windows.Controls;
using Aziende.VVModel;

namespace Aziende
{
    /// <summary>
    /// Interaction logic for UCAziendeContiCorrenti.xaml
    /// </summary>
    public partial class UCAziendeContiCorrenti : UserControl
    {
        /// <summary>
        /// Set only by the constructor that takes a model; Loaded dereferences it.
        /// </summary>
        private AziendeVVM model;

        public UCAziendeContiCorrenti()
        {
            this.InitializeComponent();
        }
        public UCAziendeContiCorrenti(AziendeVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            this.DataContext = this.model;

        }
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.Pannello.Visibility = Visibility.Hidden;
            model.AltezzaPannello = this.Height;
            txtIban.Focus();
        }
    }
}
