using System.Windows;
using Tributi.VVModel;

namespace Tributi
{
    /// <summary>
    /// The last month up to which the current payment is copied, one copy a month.
    /// It edits the view model's fields and closes with true only on OK.
    /// </summary>
    public partial class WPFTributiDuplica : Window
    {
        public WPFTributiDuplica(TributiVVM model)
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
