using System.Windows;
using Tributi.VVModel;

namespace Tributi
{
    /// <summary>
    /// The residual debit to settle late and the amount to settle.
    /// It edits the view model's fields and closes with true only on OK.
    /// </summary>
    public partial class WPFTributiTributo : Window
    {
        public WPFTributiTributo(TributiVVM model)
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
