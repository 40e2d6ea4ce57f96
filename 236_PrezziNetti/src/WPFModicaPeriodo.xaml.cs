using PrezziNetti.VVModel;
using System.Windows;

namespace PrezziNetti
{
    /// <summary>
    /// Asks the period to change and its new dates (ModificaPeriodoListino); closed without Ok, it
    /// clears ModificaPeriodoListino, so the caller changes nothing.
    /// </summary>
    public partial class WPFModicaPeriodo : Window
    {
        PrezziNettiVVM model = null;

        public WPFModicaPeriodo(PrezziNettiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            DialogResult = true;
        }

        private void Window_Closed(object sender, System.EventArgs e)
        {
            if (DialogResult != true) model.ModificaPeriodoListino = null;
        }
    }
}
