/*
 * Form for a single fund. On load, its focus and locking depend on whether CassaedileCorrente is
 * new.
 */
using System.Windows;
using CasseEdili.Model;
using CasseEdili.VVModel;

namespace CasseEdili
{
    public partial class UCCasseedili : System.Windows.Controls.UserControl
    {
        CasseediliVVM model = null;

        public UCCasseedili()
        {
            InitializeComponent();
        }

        public UCCasseedili(CasseediliVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Id 0 marks a new fund. The province combo stays enabled and gets focus, and
            // StackPanelBoolProperty is not touched.
            if (model.CassaedileCorrente.Id == 0)
                cboProvincia.Focus();
            else
            {
                // An existing fund keeps bridator province, so the combo is locked and editing starts
                // at the description.
                cboProvincia.IsEnabled = false;
                txtDescrizione.Focus();
                // Only an existing fund sets the flag to true, while the list controls set it to
                // false when they load.
                model.StackPanelBoolProperty = true;
            }
        }
    }
}
