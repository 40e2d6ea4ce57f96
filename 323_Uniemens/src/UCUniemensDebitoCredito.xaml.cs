using Controlli;
using Uniemens.VVModel;

namespace Uniemens
{
    /// <summary>
    /// Logica di interazione per UCUniemensDebitoCredito.xaml
    /// </summary>
    public partial class UCUniemensDebitoCredito : System.Windows.Controls.UserControl
    {
        UniemensVVM model = null;
        public UCUniemensDebitoCredito()
        {
            InitializeComponent();
        }
        public UCUniemensDebitoCredito(UniemensVVM model)
        {
            InitializeComponent();
            this.model = model;

            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, System.Windows.RoutedEventArgs e)
        {
            // The event code gets focus first for a new row.
            cmbCodiceEvento.Focus();

            // A saved row (Id not 0) keeps bridator event code. The combo is disabled, and focus moves
            // to the employee count because a disabled control cannot keep focus.
            if (model.UniemensDebitoCreditoCorrente.Id != 0)
            {
                cmbCodiceEvento.IsEnabled = false;
                txtNumeroDipendenti.Focus();
            }
        }
    }
}
