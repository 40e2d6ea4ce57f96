using System.Windows;
using Tributi.VVModel;

namespace Tributi
{
    /// <summary>
    /// The section (payment type) whose residual debits the late-payment settlement lists.
    /// It edits the view model's fields and closes with true only on OK.
    /// </summary>
    public partial class WPFTributiSezione : Window
    {
        public WPFTributiSezione(TributiVVM model)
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
