using Controlli;
using System.Windows;
using System.Windows.Controls;
using Intrastat.VVModel;

namespace Intrastat
{
    /// <summary>
    /// Logica di interazione per UCIntrastatCessioneBeniCallofStock.xaml
    /// </summary>
    public partial class UCIntrastatCessioneBeniCallofStock : UserControl
    {
        private IntrastatVVM model = null;

        public UCIntrastatCessioneBeniCallofStock(IntrastatVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // Registers this call-off stock form on the shared model; bridator only handler is the VAT
            // number check.
            model.UCICBC = this;
        }

        #region Events

        private void PartitaIva_LostFocus(object sender, RoutedEventArgs e)
        {
            // Validation runs on leaving the VAT field, not on each keystroke.
            model.ctrPartitaIva();
        }

        #endregion
    }
}
