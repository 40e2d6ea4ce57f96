using System.Windows;
using CalcoloCedolini.VVModel;

namespace CalcoloCedolini
{
    /// <summary>
    /// The reference month of a fringe-benefit line (the current body line).
    /// </summary>
    public partial class WPFMeseRiferimento : Window
    {
        public WPFMeseRiferimento(CalcoloCedoliniVVM model)
        {
            InitializeComponent();
            DataContext = model;
        }

        private void btnOk_Click(object sender, RoutedEventArgs e) => Close();

        private void btnEsci_Click(object sender, RoutedEventArgs e) => Close();
    }
}
