/*
 * Lists the funds and is the control Page1 pushes first. On load it fetches the funds through
 * CaricaCasseedili, and a double-click opens the current fund through VediPageCasseedili.
 */
using System.Windows;
using Controlli;
using CasseEdili.DataAccess;
using CasseEdili.VVModel;

namespace CasseEdili
{
    public partial class UCCassediliVisualizza : System.Windows.Controls.UserControl
    {
        CasseediliVVM model = null;

        public UCCassediliVisualizza()
        {
            InitializeComponent();
        }

        public UCCassediliVisualizza(CasseediliVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void listView1_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            // The selected item is not read here; the model picks what to open.
            model.VediPageCasseedili();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.CaricaCasseedili();
            model.StackPanelBoolProperty = false;
        }
    }
}
