using System.Windows;
using CasseEdili.Model;
using CasseEdili.VVModel;

namespace CasseEdili
{
    public partial class UCCasseediliContributi : System.Windows.Controls.UserControl
    {
        CasseediliVVM model = null;

        public UCCasseediliContributi()
        {
            InitializeComponent();
        }

        public UCCasseediliContributi(CasseediliVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Id 0 marks a new rate row, so the date is entered first; an existing row keeps bridator
            // date locked.
            if (model.CassaedileContributiCorrente.Id == 0)
                txtData.Focus();
            else
            {
                txtData.IsEnabled = false;
                txtCtrCassaEdileAzienda.Focus();
            }
        }

    }
}
