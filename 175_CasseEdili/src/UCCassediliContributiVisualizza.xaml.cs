/*
 * Lists the contribution rows, which it loads through the model when shown. A double-click hands
 * over to VediPageCasseediliContributi.
 */
using System.Windows;
using Controlli;
using CasseEdili.DataAccess;
using CasseEdili.VVModel;

namespace CasseEdili
{
    public partial class UCCassediliContributiVisualizza : System.Windows.Controls.UserControl
    {
        CasseediliVVM model = null;

        public UCCassediliContributiVisualizza()
        {
            InitializeComponent();
        }

        public UCCassediliContributiVisualizza(CasseediliVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void listView1_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            // The selection is not read here, so the model is left to decide which row to open.
            model.VediPageCasseediliContributi();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.CaricaCasseediliContributi();
            // Set after loading, as in the other list controls.
            model.StackPanelBoolProperty = false;
        }
    }
}
