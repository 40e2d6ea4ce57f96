/*
 * Code-behind for a control bound to the shared AziendeVVM model, which the model constructor sets
 * as DataContext.
 */
using Aziende.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace Aziende
{
    /// <summary>
    /// Logica di interazione per UCAziendeAttivitaRappLav.xaml
    /// </summary>
    public partial class UCAziendeAttivitaRappLav : System.Windows.Controls.UserControl
    {
        private VVModel.AziendeVVM model = null;

        public UCAziendeAttivitaRappLav()
        {
            InitializeComponent();
        }

        public UCAziendeAttivitaRappLav(VVModel.AziendeVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Unlike the other edit controls, this one collapses the model's panel on load, as the
            // list views do, before passing its height and focusing crTipoStagionali.
            model.Pannello.Visibility = Visibility.Collapsed;
            model.AltezzaPannello = this.Height;
            crTipoStagionali.Focus();
        }
    }
}
