/*
 * Sets up a form bound to a shared UniemensVVM: on load it passes its height to the model, hides
 * the side panel, and enables cboAziendeEnti only when the current company has several entries in
 * AziendeEnti.
 */
using Controlli;
using System;
using System.Linq;
using Uniemens.VVModel;

namespace Uniemens
{
    /// <summary>
    /// Logica di interazione per UCUniemensCorrezioni.xaml
    /// </summary>
    public partial class UCUniemensCorrezioni : System.Windows.Controls.UserControl
    {
        UniemensVVM model = null;
        public UCUniemensCorrezioni()
        {
            InitializeComponent();
        }
        public UCUniemensCorrezioni(UniemensVVM model)
        {
            InitializeComponent();
            this.model = model;

            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, System.Windows.RoutedEventArgs e)
        {
            model.AltezzaPannello = this.Height;
            model.Pannello.Visibility = System.Windows.Visibility.Hidden;

            cboAziendeEnti.IsEnabled = false;
            // A null AziendeEnti skips the count, and a count of 0 or 1 leaves the combo disabled,
            // so only two or more entries make it selectable.
            if (model.AziendaCorrente.AziendeEnti != null) {if (model.AziendaCorrente.AziendeEnti.Count() > 1) cboAziendeEnti.IsEnabled = true; }
        }
    }
}
