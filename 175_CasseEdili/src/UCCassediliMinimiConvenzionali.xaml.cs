/*
 * Shows the conventional minimums of the shared model. A double-click makes the selected row
 * current, turns on AbilitaGestioneMinimi and moves focus to txtlivello. Loading does not fetch
 * data; it only sets StackPanelBoolProperty to false.
 */
using System.Windows;
using Controlli;
using CasseEdili.Model;
using CasseEdili.DataAccess;
using CasseEdili.VVModel;

namespace CasseEdili
{
    public partial class UCCassediliMinimiConvenzionali : System.Windows.Controls.UserControl
    {
        CasseediliVVM model = null;

        public UCCassediliMinimiConvenzionali()
        {
            InitializeComponent();
        }

        public UCCassediliMinimiConvenzionali(CasseediliVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void listView1_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            // A null result, when there is no selection, leaves editing disabled and the focus
            // unchanged.
            model.MinimoConvenzionaleCorrente = listView1.SelectedItem as Casseediliminimi;
            if (model.MinimoConvenzionaleCorrente != null)
            {
                model.AbilitaGestioneMinimi = true;
                txtlivello.Focus();
            }
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.StackPanelBoolProperty = false;
        }

        private void button2_Click(object sender, RoutedEventArgs e)
        {
            // This button only moves focus and creates no record.
            txtlivello.Focus();
        }
    }
}
