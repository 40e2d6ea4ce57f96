using System.Windows;
using Tributi.VVModel;

namespace Tributi
{
    /// <summary>
    /// The month of the payroll data whose suspended contributions are instalmented.
    /// It edits the view model's fields and closes with true only on OK.
    /// </summary>
    public partial class WPFTributiMeseRateCovid : Window
    {
        public WPFTributiMeseRateCovid(TributiVVM model)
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
