using System.Windows;
using Tributi.VVModel;

namespace Tributi
{
    /// <summary>
    /// The print filters: company, month range, type, code, credits or debits, and the detailed layout.
    /// It edits the view model's fields and closes with true only on OK.
    /// </summary>
    public partial class WPFDialogStampa : Window
    {
        public WPFDialogStampa(TributiVVM model)
        {
            InitializeComponent();
            DataContext = model;
        }

        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            DialogResult = true;
        }
    }
}
