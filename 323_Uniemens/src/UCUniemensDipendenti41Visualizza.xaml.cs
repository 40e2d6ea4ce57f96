/*
 * Shows a list bound to a shared UniemensVVM. On load it asks the model to load records through
 * CaricaUniemensdipendenti(true) and passes this control's height. It then hides the side panel,
 * enables cboAziendeEnti only when the current company has more than one entry in AziendeEnti, and
 * moves focus to txtDipendente. A double-click on the list calls VediPageUniemensdip, again
 * passing true.
 */
using Controlli;
using System;
using System.Linq;
using System.Windows.Input;
using Uniemens.VVModel;

namespace Uniemens
{
    /// <summary>
    /// Logica di interazione per UCUniemensDipendenti41Visualizza.xaml
    /// </summary>
    public partial class UCUniemensDipendenti41Visualizza : System.Windows.Controls.UserControl
    {
        UniemensVVM model = null;
        public UCUniemensDipendenti41Visualizza()
        {
            InitializeComponent();
        }
        public UCUniemensDipendenti41Visualizza(UniemensVVM model)
        {
            InitializeComponent();
            this.model = model;

            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, System.Windows.RoutedEventArgs e)
        {
            model.CaricaUniemensdipendenti(true);
            model.AltezzaPannello = this.Height;

            model.Pannello.Visibility = System.Windows.Visibility.Hidden;

            cboAziendeEnti.IsEnabled = false;
            if (model.AziendaCorrente.AziendeEnti != null) { if (model.AziendaCorrente.AziendeEnti.Count() > 1) cboAziendeEnti.IsEnabled = true; }

            txtDipendente.Focus();
        }

        private void listView1_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            model.VediPageUniemensdip(true);
        }
    }
}
